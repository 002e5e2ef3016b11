' Stand-in for BTIS.MetaDraw, the vector drawing control of the org chart and the power chart,
' which cannot be had here. It is written from its callers alone (the chart forms) and holds only
' what they use. ExportDC(-2) means the printer: no printer exists here, so the page is written
' as a PNG file in the temporary folder (Path.GetTempPath()).
'
' How it works, as the callers expect it:
' - The drawing is a list of objects in painting order; a picture loaded from a metafile is a
'   group whose parts are objects too. Every object has a handle. Handles 1 to 5 are the
'   control's own objects: 4 holds the style (line, fill, font, text) that new objects take, 5 is
'   the page (tag "background"). They are never drawn or selected. Drawing objects get 6 and up.
' - Current names the object that the Obj* members, Text and the style properties work on.
'   Reading them with no object behind Current throws InvalidOperationException; writing them
'   then does nothing. The ObjHandle values hPolyLine, hRectangle, hIcon and hMetafile name no
'   object but a kind: lines, closed shapes (rectangle, rounded rectangle, ellipse), pictures and
'   groups. ObjCount counts that kind, RemoveObject removes the selected objects of that kind.
' - ObjOpened = True opens the group that is Current; new objects then go into the innermost
'   open group. ObjMove: 0 the next object in the same list, 5 the first object of the innermost
'   open group, 10 the first selected object (0 when none is), 12 the innermost open group itself,
'   13 closes every open group.
' - Coordinates are page units: the page is PicWidth by PicHeight of them and OrigWidth by
'   OrigHeight inches. On screen it is shown at ZoomFactor times its true size, or fitted to the
'   control while AutoScale is not Off; setting ZoomFactor turns AutoScale off.
' - Mouse: with EditMode None a click on an object whose ObjHotSpot is not 0 makes it Current
'   and raises HitObject and then OnHotSpot. EditMode 1 (line) or 2 (rectangle): a drag draws
'   the object (Change 2 when it starts, Change 11 when it is made). EditMode 11 (User1): a
'   click selects (Change 1), a drag moves what it selected (Change 3), dragging a grip resizes
'   it or moves a line end (Change 4). EditFlags allow it: Move 8, Resize 32, EditParams 2.
'   EventMask lets Change through by bits: 16 type 1, 32 types 2 and 11, 128 types 3 and 4.
'   Selection grips show only while EditMode is not None.
' - A text object is as large as its text, from the top left corner it is given. Action 2 sends
'   the Current object to the back, Action 4 one place back. AddObject with a single point adds
'   nothing: it places the Current object (a picture just loaded) there.
' - LoadPicture reads a Windows Metafile into a group, one part per drawing record in record
'   order; the records between SaveDC and RestoreDC make a nested group.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Text

Namespace BTIS.MetaDraw

    ''' <summary>Kinds of drawing object, as AddObject takes them and ObjType gives them.</summary>
    Public Enum ObjectTypes
        Group = 0
        Line = 1
        ObjPline = 1
        Rectangle = 2
        ObjRect = 2
        RoundRect = 3
        Ellipse = 4
        Picture = 9
        Text = 10
    End Enum

    ''' <summary>Handles that stand for every object of a kind rather than for one object.</summary>
    Public Enum ObjHandle
        hPolyLine = -1
        hRectangle = -2
        hIcon = -3
        hMetafile = -4
    End Enum

    ''' <summary>What a press of the mouse does: 1 and 2 draw that object type, 11 edits.</summary>
    Public Enum EditMode
        None = 0
        Line = 1
        Rectangle = 2
        User1 = 11
    End Enum

    <Flags()>
    Public Enum EditFlags
        EditParams = 2
        Move = 8
        Resize = 32
    End Enum

    <Flags()>
    Public Enum EventMasks
        None = 0
        Selection = 16
        Drawing = 32
        MoveResize = 128
    End Enum

    <Flags()>
    Public Enum ObjStatus
        Current = 2
        Selected = 4
    End Enum

    Public Enum LineStyle
        Solid = 0
        Dash = 1
        Dot = 2
        None = 5
    End Enum

    Public Enum FillStyle
        Solid = 0
        Transparent = 1
    End Enum

    ''' <summary>Kept with the object; text is always drawn without a background.</summary>
    Public Enum BackStyle
        Transparent = 0
    End Enum

    <Flags()>
    Public Enum TextStyle
        Plain = 0
        Bold = 1
        Italic = 2
    End Enum

    Public Enum TextHAlign
        Left = 0
        Center = 1
    End Enum

    ''' <summary>Kept with the object; a text object is as tall as its text, so it moves nothing.</summary>
    Public Enum TextVAlign
        Top = 0
        Superscript = 4
    End Enum

    ''' <summary>The unit of OrigWidth and OrigHeight; the program uses inches only.</summary>
    Public Enum ScaleUnits
        Inches = 3
    End Enum

    Public Enum AutoScaleMode
        Off = 0
        First = 1
    End Enum

    ''' <summary>GridShow: None hides the grid, any other value shows it.</summary>
    Public Enum GridView
        None = 0
    End Enum

    ''' <summary>Bounds and points are in page units, the picture's own pixels.</summary>
    Public Enum CoordType
        Pixels = 0
    End Enum

    Public Enum PictureSource
        Picture = 1
        Filename = 2
    End Enum

    Public Enum PictureType
        Bitmap = 1
        MetaFile = 2
    End Enum

    ''' <summary>Kept; the whole page is always exported.</summary>
    Public Enum ModificationFlags
        ChangedObjectsOnly = 4
    End Enum

    ''' <summary>Every format puts a bitmap picture of the page on the clipboard.</summary>
    Public Enum ClipboardFormat
        ClipMetadraw = 256
    End Enum

    <Flags()>
    Public Enum ExportFlags
        ExportSetClipRegion = 1
        HideInvisible = 256
    End Enum

    Public Class ChangeEventArgs
        Inherits EventArgs

        Public Sub New(ByVal changeType As Integer)
            [Type] = changeType
        End Sub

        ''' <summary>1 selection, 2 drawing started, 3 moved, 4 resized, 11 object made.</summary>
        Public ReadOnly Property [Type] As Integer
    End Class

    Public Class HitObjectEventArgs
        Inherits EventArgs

        Public Sub New(ByVal pageX As Integer, ByVal pageY As Integer)
            X = pageX
            Y = pageY
        End Sub

        Public ReadOnly Property X As Integer
        Public ReadOnly Property Y As Integer
    End Class

    ''' <summary>Where the hotspot of the hit object was clicked, as for HitObject.</summary>
    Public Class HotSpotEventArgs
        Inherits HitObjectEventArgs

        Public Sub New(ByVal pageX As Integer, ByVal pageY As Integer)
            MyBase.New(pageX, pageY)
        End Sub
    End Class

    Public Class MetaDraw
        Inherits UserControl
        Implements ISupportInitialize

        Private Const DefaultHandle As Integer = 4
        Private Const BackgroundHandle As Integer = 5
        Private Const FirstDrawingHandle As Integer = 6
        Private Const GripSize As Integer = 6
        Private Const HitTolerance As Integer = 4
        Private Const ExportDpi As Double = 100

        Public Event Change As EventHandler(Of ChangeEventArgs)
        Public Event HitObject As EventHandler(Of HitObjectEventArgs)
        Public Event OnHotSpot As EventHandler(Of HotSpotEventArgs)

        Private ReadOnly ownObjects(BackgroundHandle) As DrawObject
        Private ReadOnly topObjects As New List(Of DrawObject)
        Private ReadOnly byHandle As New Dictionary(Of Integer, DrawObject)
        Private ReadOnly openGroups As New List(Of DrawObject)
        Private nextHandle As Integer = FirstDrawingHandle
        Private currentHandle As Integer = DefaultHandle

        Private editModeValue As EditMode = EditMode.None
        Private editFlagsValue As EditFlags = EditFlags.Move Or EditFlags.Resize Or EditFlags.EditParams
        Private showInvisibleValue As Boolean
        Private gridShowValue As GridView = GridView.None
        Private gridWidthValue As Integer
        Private gridHeightValue As Integer
        Private gridColorValue As Color = Color.Gray
        Private zoomFactorValue As Double = 1
        Private autoScaleValue As BTIS.MetaDraw.AutoScaleMode = BTIS.MetaDraw.AutoScaleMode.Off
        Private picWidthValue As Integer
        Private picHeightValue As Integer
        Private picLeftValue As Integer
        Private picTopValue As Integer
        Private origWidthValue As Double
        Private origHeightValue As Double
        Private screenDpi As Double = 96
        Private layingOut As Boolean

        Private measureBitmap As Bitmap
        Private measureGraphics As Graphics

        Private Enum DragAction
            None
            Clicking
            Drawing
            Moving
            Resizing
            MovingPoint
        End Enum

        Private drag As DragAction = DragAction.None
        Private dragObject As DrawObject
        Private dragSnapshot As DrawObject
        Private dragStart As Point
        Private dragGrip As Integer
        Private dragApplied As Size
        Private dragChanged As Boolean
        Private mouseDownAt As Point
        Private leftButtonDown As Boolean

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            For h As Integer = 1 To BackgroundHandle
                ownObjects(h) = New DrawObject With {.Handle = h, .Kind = ObjectTypes.Rectangle}
            Next
            ownObjects(BackgroundHandle).Tag = "background"
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

#Region "Control-wide settings"

        ''' <summary>Kept only; this stand-in warns about nothing.</summary>
        Public Property WarningForUnsupportedOperatingSystem As Boolean

        Public Property Current As Integer
            Get
                Return currentHandle
            End Get
            Set(ByVal value As Integer)
                currentHandle = value
            End Set
        End Property

        Public Property EditMode As EditMode
            Get
                Return editModeValue
            End Get
            Set(ByVal value As EditMode)
                editModeValue = value
                drag = DragAction.None
            End Set
        End Property

        Public Property EditFlags As EditFlags
            Get
                Return editFlagsValue
            End Get
            Set(ByVal value As EditFlags)
                editFlagsValue = value
                Invalidate()
            End Set
        End Property

        Public Property EventMask As EventMasks

        ''' <summary>When False, clicks raise no HitObject or OnHotSpot.</summary>
        Public Property HotSpots As Boolean

        Public Property ShowInvisible As Boolean
            Get
                Return showInvisibleValue
            End Get
            Set(ByVal value As Boolean)
                showInvisibleValue = value
                Invalidate()
            End Set
        End Property

        Public Property GridShow As GridView
            Get
                Return gridShowValue
            End Get
            Set(ByVal value As GridView)
                gridShowValue = value
                Invalidate()
            End Set
        End Property

        ''' <summary>When True, drawing, moving and resizing by mouse keep to the grid.</summary>
        Public Property GridAlign As Boolean

        Public Property GridWidth As Integer
            Get
                Return gridWidthValue
            End Get
            Set(ByVal value As Integer)
                gridWidthValue = value
                Invalidate()
            End Set
        End Property

        Public Property GridHeight As Integer
            Get
                Return gridHeightValue
            End Get
            Set(ByVal value As Integer)
                gridHeightValue = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Kept; the grid is always drawn as a dot at each grid point.</summary>
        Public Property GridStyle As Integer

        Public Property GridColor As Color
            Get
                Return gridColorValue
            End Get
            Set(ByVal value As Color)
                gridColorValue = Opaque(value)
                Invalidate()
            End Set
        End Property

        Public Property ZoomFactor As Double
            Get
                Return zoomFactorValue
            End Get
            Set(ByVal value As Double)
                zoomFactorValue = value
                autoScaleValue = BTIS.MetaDraw.AutoScaleMode.Off
                UpdateLayout()
            End Set
        End Property

        ''' <summary>Off shows the page at ZoomFactor; any other value fits it in the control.</summary>
        Public Property AutoScale As BTIS.MetaDraw.AutoScaleMode
            Get
                Return autoScaleValue
            End Get
            Set(ByVal value As BTIS.MetaDraw.AutoScaleMode)
                autoScaleValue = value
                UpdateLayout()
            End Set
        End Property

        Public Property PicWidth As Integer
            Get
                Return picWidthValue
            End Get
            Set(ByVal value As Integer)
                picWidthValue = value
                UpdateLayout()
            End Set
        End Property

        Public Property PicHeight As Integer
            Get
                Return picHeightValue
            End Get
            Set(ByVal value As Integer)
                picHeightValue = value
                UpdateLayout()
            End Set
        End Property

        Public Property PicLeft As Integer
            Get
                Return picLeftValue
            End Get
            Set(ByVal value As Integer)
                picLeftValue = value
                Invalidate()
            End Set
        End Property

        Public Property PicTop As Integer
            Get
                Return picTopValue
            End Get
            Set(ByVal value As Integer)
                picTopValue = value
                Invalidate()
            End Set
        End Property

        Public Property OrigWidth As Double
            Get
                Return origWidthValue
            End Get
            Set(ByVal value As Double)
                origWidthValue = value
                UpdateLayout()
            End Set
        End Property

        Public Property OrigHeight As Double
            Get
                Return origHeightValue
            End Get
            Set(ByVal value As Double)
                origHeightValue = value
                UpdateLayout()
            End Set
        End Property

        ''' <summary>OrigWidth and OrigHeight are taken as inches, the only unit the program sets.</summary>
        Public Property ScaleUnits As ScaleUnits = ScaleUnits.Inches

        ''' <summary>How far the view is scrolled, in page units.</summary>
        Public ReadOnly Property PicXOfs As Integer
            Get
                Return CInt(-AutoScrollPosition.X / ViewScale())
            End Get
        End Property

        Public ReadOnly Property PicYOfs As Integer
            Get
                Return CInt(-AutoScrollPosition.Y / ViewScale())
            End Get
        End Property

        Public Property Modifications As ModificationFlags

        ''' <summary>HideInvisible leaves invisible objects out of the clipboard picture and the print.</summary>
        Public Property ExportOptions As ExportFlags

        ''' <summary>Left and right margin of the print, in twips.</summary>
        Public Property ExportLeft As Integer

        ''' <summary>Top and bottom margin of the print, in twips.</summary>
        Public Property ExportTop As Integer

#End Region

#Region "Properties of the Current object"

        Public ReadOnly Property ObjType As ObjectTypes
            Get
                Return CurrentObject().Kind
            End Get
        End Property

        Public Property ObjTag As String
            Get
                Return CurrentObject().Tag
            End Get
            Set(ByVal value As String)
                Dim o As DrawObject = FindObject(currentHandle)
                If o IsNot Nothing Then o.Tag = If(value, "")
            End Set
        End Property

        Public Property ObjHotSpot As Integer
            Get
                Return CurrentObject().HotSpot
            End Get
            Set(ByVal value As Integer)
                Dim o As DrawObject = FindObject(currentHandle)
                If o IsNot Nothing Then o.HotSpot = value
            End Set
        End Property

        Public Property ObjVisible As Boolean
            Get
                Return CurrentObject().Visible
            End Get
            Set(ByVal value As Boolean)
                Dim o As DrawObject = FindObject(currentHandle)
                If o IsNot Nothing Then
                    o.Visible = value
                    Invalidate()
                End If
            End Set
        End Property

        ''' <summary>The control's own objects (handles 1 to 5) are never selected.</summary>
        Public Property ObjSelected As Boolean
            Get
                Return CurrentObject().Selected
            End Get
            Set(ByVal value As Boolean)
                Dim o As DrawObject = FindObject(currentHandle)
                If o IsNot Nothing AndAlso o.Handle >= FirstDrawingHandle Then
                    o.Selected = value
                    Invalidate()
                End If
            End Set
        End Property

        ''' <summary>Selected (4) is the selection; Current (2) is always set on reading.</summary>
        Public Property ObjStatus As ObjStatus
            Get
                Dim o As DrawObject = CurrentObject()
                Return ObjStatus.Current Or If(o.Selected, ObjStatus.Selected, 0)
            End Get
            Set(ByVal value As ObjStatus)
                ObjSelected = (value And ObjStatus.Selected) <> 0
            End Set
        End Property

        ''' <summary>Opens or closes the group that is Current; other objects ignore it.</summary>
        Public Property ObjOpened As Boolean
            Get
                Return openGroups.Contains(CurrentObject())
            End Get
            Set(ByVal value As Boolean)
                Dim o As DrawObject = FindObject(currentHandle)
                If o Is Nothing OrElse o.Kind <> ObjectTypes.Group Then Return
                Dim at As Integer = openGroups.IndexOf(o)
                If value AndAlso at < 0 Then
                    openGroups.Add(o)
                ElseIf Not value AndAlso at >= 0 Then
                    openGroups.RemoveRange(at, openGroups.Count - at)
                End If
            End Set
        End Property

        Public ReadOnly Property ObjLeft As Integer
            Get
                Return BoundsOf(CurrentObject()).Left
            End Get
        End Property

        Public ReadOnly Property ObjTop As Integer
            Get
                Return BoundsOf(CurrentObject()).Top
            End Get
        End Property

        Public ReadOnly Property ObjRight As Integer
            Get
                Return BoundsOf(CurrentObject()).Right
            End Get
        End Property

        Public ReadOnly Property ObjBottom As Integer
            Get
                Return BoundsOf(CurrentObject()).Bottom
            End Get
        End Property

        Public Property LineColor As Color
            Get
                Return CurrentObject().PenColor
            End Get
            Set(ByVal value As Color)
                Dim o As DrawObject = FindObject(currentHandle)
                If o IsNot Nothing Then
                    o.PenColor = Opaque(value)
                    Invalidate()
                End If
            End Set
        End Property

        ''' <summary>In screen pixels, whatever the zoom.</summary>
        Public Property LineWidth As Integer
            Get
                Return CurrentObject().PenWidth
            End Get
            Set(ByVal value As Integer)
                Dim o As DrawObject = FindObject(currentHandle)
                If o IsNot Nothing Then
                    o.PenWidth = value
                    Invalidate()
                End If
            End Set
        End Property

        Public Property LineStyle As LineStyle
            Get
                Return CurrentObject().PenStyle
            End Get
            Set(ByVal value As LineStyle)
                Dim o As DrawObject = FindObject(currentHandle)
                If o IsNot Nothing Then
                    o.PenStyle = value
                    Invalidate()
                End If
            End Set
        End Property

        Public Property FillColor As Color
            Get
                Return CurrentObject().BrushColor
            End Get
            Set(ByVal value As Color)
                Dim o As DrawObject = FindObject(currentHandle)
                If o IsNot Nothing Then
                    o.BrushColor = Opaque(value)
                    Invalidate()
                End If
            End Set
        End Property

        Public Property FillStyle As FillStyle
            Get
                Return CurrentObject().BrushStyle
            End Get
            Set(ByVal value As FillStyle)
                Dim o As DrawObject = FindObject(currentHandle)
                If o IsNot Nothing Then
                    o.BrushStyle = value
                    Invalidate()
                End If
            End Set
        End Property

        Public Property BackStyle As BackStyle
            Get
                Return CurrentObject().Back
            End Get
            Set(ByVal value As BackStyle)
                Dim o As DrawObject = FindObject(currentHandle)
                If o IsNot Nothing Then o.Back = value
            End Set
        End Property

        Public Property FontName As String
            Get
                Return CurrentObject().FontName
            End Get
            Set(ByVal value As String)
                Dim o As DrawObject = FindObject(currentHandle)
                If o IsNot Nothing Then
                    o.FontName = value
                    Invalidate()
                End If
            End Set
        End Property

        ''' <summary>In points.</summary>
        Public Property FontSize As Single
            Get
                Return CurrentObject().FontSize
            End Get
            Set(ByVal value As Single)
                Dim o As DrawObject = FindObject(currentHandle)
                If o IsNot Nothing Then
                    o.FontSize = value
                    Invalidate()
                End If
            End Set
        End Property

        Public Property TextStyle As TextStyle
            Get
                Return CurrentObject().FontStyle
            End Get
            Set(ByVal value As TextStyle)
                Dim o As DrawObject = FindObject(currentHandle)
                If o IsNot Nothing Then
                    o.FontStyle = value
                    Invalidate()
                End If
            End Set
        End Property

        ''' <summary>Aligns the lines of a text within the text's own width.</summary>
        Public Property TextHAlign As TextHAlign
            Get
                Return CurrentObject().HAlign
            End Get
            Set(ByVal value As TextHAlign)
                Dim o As DrawObject = FindObject(currentHandle)
                If o IsNot Nothing Then
                    o.HAlign = value
                    Invalidate()
                End If
            End Set
        End Property

        Public Property TextVAlign As TextVAlign
            Get
                Return CurrentObject().VAlign
            End Get
            Set(ByVal value As TextVAlign)
                Dim o As DrawObject = FindObject(currentHandle)
                If o IsNot Nothing Then o.VAlign = value
            End Set
        End Property

        Public Property TextColor As Color
            Get
                Return CurrentObject().TextColor
            End Get
            Set(ByVal value As Color)
                Dim o As DrawObject = FindObject(currentHandle)
                If o IsNot Nothing Then
                    o.TextColor = Opaque(value)
                    Invalidate()
                End If
            End Set
        End Property

        ''' <summary>The text colour of the Current object, as TextColor.</summary>
        Public Shadows Property ForeColor As Color
            Get
                Return TextColor
            End Get
            Set(ByVal value As Color)
                TextColor = value
            End Set
        End Property

        ''' <summary>The text of the Current object.</summary>
        Public Shadows Property Text As String
            Get
                Return CurrentObject().Text
            End Get
            Set(ByVal value As String)
                Dim o As DrawObject = FindObject(currentHandle)
                If o IsNot Nothing Then
                    o.Text = If(value, "")
                    Invalidate()
                End If
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' Adds an object from (x1, y1) to (x2, y2) in the style of object 4 and makes it Current.
        ''' A text object starts at the first point and is as large as its text.
        ''' </summary>
        Public Sub AddObject(ByVal objectType As ObjectTypes, ByVal x1 As Integer, ByVal y1 As Integer,
                             ByVal x2 As Integer, ByVal y2 As Integer)
            Dim o As New DrawObject With {.Kind = objectType}
            o.CopyStyleFrom(ownObjects(DefaultHandle))
            Select Case objectType
                Case ObjectTypes.Line
                    o.Points.Add(New Point(x1, y1))
                    o.Points.Add(New Point(x2, y2))
                Case ObjectTypes.Text
                    o.Box = New Rectangle(Math.Min(x1, x2), Math.Min(y1, y2), 0, 0)
                Case ObjectTypes.Rectangle, ObjectTypes.RoundRect, ObjectTypes.Ellipse
                    o.Box = Rectangle.FromLTRB(Math.Min(x1, x2), Math.Min(y1, y2), Math.Max(x1, x2), Math.Max(y1, y2))
                Case Else
                    Throw New ArgumentOutOfRangeException(NameOf(objectType), objectType, "No such object can be added.")
            End Select
            AddToDrawing(o)
        End Sub

        ''' <summary>
        ''' One point makes no shape: the Current object (a picture just loaded) is placed with its
        ''' top left corner at the point instead.
        ''' </summary>
        Public Sub AddObject(ByVal objectType As ObjectTypes, ByVal position As Point)
            Dim o As DrawObject = CurrentObject()
            Dim r As Rectangle = BoundsOf(o)
            Translate(o, position.X - r.Left, position.Y - r.Top)
            Invalidate()
        End Sub

        ''' <summary>
        ''' Filename with MetaFile reads a Windows Metafile into a group; Picture with an Image makes a
        ''' picture object (a blank one when the Image is Nothing). The new object is placed at the
        ''' page's top left corner and becomes Current.
        ''' </summary>
        Public Sub LoadPicture(ByVal picture As Object, ByVal source As PictureSource, ByVal pictureType As PictureType)
            If source = PictureSource.Filename AndAlso pictureType = PictureType.MetaFile Then
                AddToDrawing(ReadMetafile(CStr(picture)))
            ElseIf source = PictureSource.Picture Then
                Dim img As Image = TryCast(picture, Image)
                Dim o As New DrawObject With {.Kind = ObjectTypes.Picture, .Image = img}
                Dim size As New Size(32, 32)
                Dim dpiX As Double = 96
                Dim dpiY As Double = 96
                If img IsNot Nothing Then
                    size = img.Size
                    If img.HorizontalResolution > 0 Then dpiX = img.HorizontalResolution
                    If img.VerticalResolution > 0 Then dpiY = img.VerticalResolution
                End If
                o.Box = New Rectangle(picLeftValue, picTopValue,
                                      CInt(size.Width / dpiX * UnitsPerInch()), CInt(size.Height / dpiY * UnitsPerInch()))
                AddToDrawing(o)
            Else
                Throw New NotSupportedException("Only metafiles from a file and pictures from an Image can be loaded.")
            End If
        End Sub

        Public Function ObjGetBounds(Optional ByVal coords As CoordType = CoordType.Pixels) As Rectangle
            Return BoundsOf(CurrentObject())
        End Function

        ''' <summary>
        ''' A group scales its parts to the new bounds; a text object only moves to the new top left
        ''' corner, as it is always as large as its text.
        ''' </summary>
        Public Sub ObjSetBounds(ByVal bounds As Rectangle, Optional ByVal coords As CoordType = CoordType.Pixels)
            Dim o As DrawObject = FindObject(currentHandle)
            If o Is Nothing OrElse o.Handle < FirstDrawingHandle Then Return
            SetObjectBounds(o, Rectangle.FromLTRB(Math.Min(bounds.Left, bounds.Right), Math.Min(bounds.Top, bounds.Bottom),
                                            Math.Max(bounds.Left, bounds.Right), Math.Max(bounds.Top, bounds.Bottom)))
            Invalidate()
        End Sub

        ''' <summary>
        ''' Returns (as an Object holding a Point array) count points of the Current object from
        ''' point index on. A line's points are its ends, 0 the start and 1 the end; other objects
        ''' have their top left (0) and bottom right (1) corners.
        ''' </summary>
        Public Function ObjGetParams(ByVal index As Integer, ByVal count As Integer,
                                     Optional ByVal coords As CoordType = CoordType.Pixels) As Object
            Dim points As List(Of Point) = ParamsOf(CurrentObject())
            Dim result(count - 1) As Point
            For i As Integer = 0 To count - 1
                result(i) = points(index + i)
            Next
            Return result
        End Function

        ''' <summary>Sets count points of the Current object from point index on (see ObjGetParams).</summary>
        Public Function ObjSetParams(ByVal index As Integer, ByVal count As Integer, ByVal points() As Point,
                                     Optional ByVal coords As CoordType = CoordType.Pixels) As Boolean
            Dim o As DrawObject = FindObject(currentHandle)
            If o Is Nothing OrElse o.Handle < FirstDrawingHandle OrElse o.Kind = ObjectTypes.Group Then Return False
            Dim params As List(Of Point) = ParamsOf(o)
            For i As Integer = 0 To count - 1
                params(index + i) = points(i)
            Next
            If o.Kind = ObjectTypes.Line Then
                o.Points.Clear()
                o.Points.AddRange(params)
            Else
                SetObjectBounds(o, Rectangle.FromLTRB(Math.Min(params(0).X, params(1).X), Math.Min(params(0).Y, params(1).Y),
                                                Math.Max(params(0).X, params(1).X), Math.Max(params(0).Y, params(1).Y)))
            End If
            Invalidate()
            Return True
        End Function

        ''' <summary>
        ''' Moves Current: 0 to the next object in its list (it stays on the last one), 5 to the first
        ''' object of the innermost open group, 10 to the first selected object (0 when none is), 12
        ''' to the innermost open group; 13 closes every open group.
        ''' </summary>
        Public Sub ObjMove(ByVal code As Integer)
            Select Case code
                Case 0
                    Dim o As DrawObject = FindObject(currentHandle)
                    If o Is Nothing OrElse o.Handle < FirstDrawingHandle Then Return
                    Dim list As List(Of DrawObject) = ListOf(o)
                    Dim at As Integer = list.IndexOf(o)
                    If at < list.Count - 1 Then currentHandle = list(at + 1).Handle
                Case 5
                    Dim list As List(Of DrawObject) = WorkingList()
                    If list.Count > 0 Then currentHandle = list(0).Handle
                Case 10
                    Dim selected As DrawObject = FirstSelected(topObjects)
                    currentHandle = If(selected Is Nothing, 0, selected.Handle)
                Case 12
                    If openGroups.Count > 0 Then currentHandle = openGroups(openGroups.Count - 1).Handle
                Case 13
                    openGroups.Clear()
                Case Else
                    Throw New ArgumentOutOfRangeException(NameOf(code), code, "Unknown ObjMove code.")
            End Select
        End Sub

        ''' <summary>
        ''' Moves the Current object by (dx, dy) and returns the offset. The program always passes the
        ''' flags 4096, the Current object alone.
        ''' </summary>
        Public Function MoveObjects(ByVal dx As Integer, ByVal dy As Integer, ByVal flags As Integer) As Point
            Dim o As DrawObject = FindObject(currentHandle)
            If o IsNot Nothing AndAlso o.Handle >= FirstDrawingHandle Then Translate(o, dx, dy)
            Invalidate()
            Return New Point(dx, dy)
        End Function

        ''' <summary>
        ''' Removes the object with this handle, with its parts; an ObjHandle kind removes every
        ''' selected object of that kind. Other handles are ignored. When Current goes, it becomes 5.
        ''' </summary>
        Public Sub RemoveObject(ByVal handle As Integer)
            If handle < 0 Then
                Dim doomed As New List(Of DrawObject)
                CollectSelected(topObjects, handle, doomed)
                For Each o As DrawObject In doomed
                    RemoveFromDrawing(o)
                Next
            ElseIf handle >= FirstDrawingHandle AndAlso byHandle.ContainsKey(handle) Then
                RemoveFromDrawing(byHandle(handle))
            End If
            Invalidate()
        End Sub

        Public Sub Clear()
            topObjects.Clear()
            byHandle.Clear()
            openGroups.Clear()
            nextHandle = FirstDrawingHandle
            currentHandle = DefaultHandle
            drag = DragAction.None
            Invalidate()
        End Sub

        ''' <summary>
        ''' Counts the objects of an ObjectTypes value or an ObjHandle kind in the innermost open group,
        ''' or on the page when no group is open.
        ''' </summary>
        Public Function ObjCount(ByVal kind As Integer) As Integer
            Dim n As Integer = 0
            For Each o As DrawObject In WorkingList()
                If IsOfKind(o, kind) Then n += 1
            Next
            Return n
        End Function

        ''' <summary>
        ''' Painting order: 2 sends the Current object to the back of its list, 4 moves it back one
        ''' place (behind the object painted before it).
        ''' </summary>
        Public Sub Action(ByVal code As Integer)
            Dim o As DrawObject = FindObject(currentHandle)
            If o Is Nothing OrElse o.Handle < FirstDrawingHandle Then Return
            Dim list As List(Of DrawObject) = ListOf(o)
            Dim at As Integer = list.IndexOf(o)
            Select Case code
                Case 2
                    list.RemoveAt(at)
                    list.Insert(0, o)
                Case 4
                    list.RemoveAt(at)
                    list.Insert(Math.Max(0, at - 1), o)
                Case Else
                    Throw New ArgumentOutOfRangeException(NameOf(code), code, "Unknown action.")
            End Select
            Invalidate()
        End Sub

        ''' <summary>Puts a bitmap picture of the page on the clipboard, whatever the format.</summary>
        Public Sub CopyToClipboard(ByVal format As ClipboardFormat, ByVal flags As Integer)
            Clipboard.SetImage(RenderPage(0, 0))
        End Sub

        ''' <summary>
        ''' -2 is the printer. There is none here, so the page, with ExportLeft and ExportTop as
        ''' margins, is written as a PNG file in the temporary folder.
        ''' </summary>
        Public Sub ExportDC(ByVal hDC As Integer)
            If hDC <> -2 Then Throw New NotSupportedException("Only the printer (-2) can be exported to.")
            Dim file As String = Path.Combine(Path.GetTempPath(), "chart-print-" & DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") & ".png")
            Using page As Bitmap = RenderPage(CInt(ExportLeft / 1440 * ExportDpi), CInt(ExportTop / 1440 * ExportDpi))
                page.Save(file, ImageFormat.Png)
            End Using
        End Sub

#End Region

#Region "The drawing list"

        Private Class DrawObject
            Public Handle As Integer
            Public Kind As ObjectTypes
            Public Parent As DrawObject
            Public ReadOnly Children As New List(Of DrawObject)
            Public ReadOnly Points As New List(Of Point)
            Public Box As Rectangle
            Public Corner As Size
            Public Image As Image
            Public Tag As String = ""
            Public HotSpot As Integer
            Public Visible As Boolean = True
            Public Selected As Boolean
            Public Text As String = ""
            Public PenColor As Color = Color.Black
            Public PenWidth As Integer = 1
            Public PenStyle As LineStyle = LineStyle.Solid
            Public BrushColor As Color = Color.White
            Public BrushStyle As FillStyle = FillStyle.Transparent
            Public Back As BackStyle = BackStyle.Transparent
            Public FontName As String = "Arial"
            Public FontSize As Single = 10
            Public FontStyle As TextStyle = TextStyle.Plain
            Public HAlign As TextHAlign = TextHAlign.Left
            Public VAlign As TextVAlign = TextVAlign.Top
            Public TextColor As Color = Color.Black

            Public Sub CopyStyleFrom(ByVal other As DrawObject)
                PenColor = other.PenColor
                PenWidth = other.PenWidth
                PenStyle = other.PenStyle
                BrushColor = other.BrushColor
                BrushStyle = other.BrushStyle
                Back = other.Back
                FontName = other.FontName
                FontSize = other.FontSize
                FontStyle = other.FontStyle
                HAlign = other.HAlign
                VAlign = other.VAlign
                TextColor = other.TextColor
            End Sub

            ''' <summary>A copy of the shape alone (points, box, parts), to undo a drag step with.</summary>
            Public Function CopyShape() As DrawObject
                Dim copy As New DrawObject With {.Kind = Kind, .Box = Box}
                copy.Points.AddRange(Points)
                For Each child As DrawObject In Children
                    copy.Children.Add(child.CopyShape())
                Next
                Return copy
            End Function

            Public Sub RestoreShape(ByVal copy As DrawObject)
                Box = copy.Box
                Points.Clear()
                Points.AddRange(copy.Points)
                For i As Integer = 0 To Children.Count - 1
                    Children(i).RestoreShape(copy.Children(i))
                Next
            End Sub
        End Class

        ''' <summary>Colours are kept opaque: a page colour has no transparency.</summary>
        Private Shared Function Opaque(ByVal c As Color) As Color
            Return Color.FromArgb(255, c.R, c.G, c.B)
        End Function

        Private Function FindObject(ByVal handle As Integer) As DrawObject
            If handle >= 1 AndAlso handle <= BackgroundHandle Then Return ownObjects(handle)
            Dim o As DrawObject = Nothing
            byHandle.TryGetValue(handle, o)
            Return o
        End Function

        Private Function CurrentObject() As DrawObject
            Dim o As DrawObject = FindObject(currentHandle)
            If o Is Nothing Then Throw New InvalidOperationException("No object has the handle " & currentHandle & ".")
            Return o
        End Function

        ''' <summary>The innermost open group's parts, or the page's objects.</summary>
        Private Function WorkingList() As List(Of DrawObject)
            If openGroups.Count = 0 Then Return topObjects
            Return openGroups(openGroups.Count - 1).Children
        End Function

        Private Function ListOf(ByVal o As DrawObject) As List(Of DrawObject)
            If o.Parent Is Nothing Then Return topObjects
            Return o.Parent.Children
        End Function

        ''' <summary>Gives the object (and its parts) handles, adds it to the working list, makes it Current.</summary>
        Private Sub AddToDrawing(ByVal o As DrawObject)
            Dim list As List(Of DrawObject) = WorkingList()
            o.Parent = If(openGroups.Count = 0, Nothing, openGroups(openGroups.Count - 1))
            list.Add(o)
            Register(o)
            currentHandle = o.Handle
            Invalidate()
        End Sub

        Private Sub Register(ByVal o As DrawObject)
            o.Handle = nextHandle
            nextHandle += 1
            byHandle(o.Handle) = o
            For Each child As DrawObject In o.Children
                child.Parent = o
                Register(child)
            Next
        End Sub

        Private Sub RemoveFromDrawing(ByVal o As DrawObject)
            If Not byHandle.ContainsKey(o.Handle) Then Return
            ListOf(o).Remove(o)
            Unregister(o)
        End Sub

        Private Sub Unregister(ByVal o As DrawObject)
            byHandle.Remove(o.Handle)
            Dim at As Integer = openGroups.IndexOf(o)
            If at >= 0 Then openGroups.RemoveRange(at, openGroups.Count - at)
            If currentHandle = o.Handle Then currentHandle = BackgroundHandle
            If dragObject Is o Then drag = DragAction.None
            For Each child As DrawObject In o.Children
                Unregister(child)
            Next
        End Sub

        Private Shared Function FirstSelected(ByVal list As List(Of DrawObject)) As DrawObject
            For Each o As DrawObject In list
                If o.Selected Then Return o
                Dim inside As DrawObject = FirstSelected(o.Children)
                If inside IsNot Nothing Then Return inside
            Next
            Return Nothing
        End Function

        Private Shared Sub CollectSelected(ByVal list As List(Of DrawObject), ByVal kind As Integer, ByVal found As List(Of DrawObject))
            For Each o As DrawObject In list
                If o.Selected AndAlso IsOfKind(o, kind) Then
                    found.Add(o)
                Else
                    CollectSelected(o.Children, kind, found)
                End If
            Next
        End Sub

        Private Shared Function IsOfKind(ByVal o As DrawObject, ByVal kind As Integer) As Boolean
            Select Case kind
                Case ObjHandle.hPolyLine
                    Return o.Kind = ObjectTypes.Line
                Case ObjHandle.hRectangle
                    Return o.Kind = ObjectTypes.Rectangle OrElse o.Kind = ObjectTypes.RoundRect OrElse o.Kind = ObjectTypes.Ellipse
                Case ObjHandle.hIcon
                    Return o.Kind = ObjectTypes.Picture
                Case ObjHandle.hMetafile
                    Return o.Kind = ObjectTypes.Group
                Case Else
                    Return CInt(o.Kind) = kind
            End Select
        End Function

#End Region

#Region "Geometry"

        ''' <summary>Page units per inch: PicWidth over OrigWidth, or 1000 before the page is set.</summary>
        Private Function UnitsPerInch() As Double
            If picWidthValue > 0 AndAlso origWidthValue > 0 Then Return picWidthValue / origWidthValue
            Return 1000
        End Function

        Private Function PageRect() As Rectangle
            Return New Rectangle(picLeftValue, picTopValue, picWidthValue, picHeightValue)
        End Function

        Private Function BoundsOf(ByVal o As DrawObject) As Rectangle
            If o Is ownObjects(BackgroundHandle) Then Return PageRect()
            Select Case o.Kind
                Case ObjectTypes.Line
                    If o.Points.Count = 0 Then Return Rectangle.Empty
                    Dim l As Integer = Integer.MaxValue, t As Integer = Integer.MaxValue
                    Dim r As Integer = Integer.MinValue, b As Integer = Integer.MinValue
                    For Each p As Point In o.Points
                        l = Math.Min(l, p.X)
                        t = Math.Min(t, p.Y)
                        r = Math.Max(r, p.X)
                        b = Math.Max(b, p.Y)
                    Next
                    Return Rectangle.FromLTRB(l, t, r, b)
                Case ObjectTypes.Text
                    Return New Rectangle(o.Box.Location, MeasureText(o))
                Case Else
                    Return o.Box
            End Select
        End Function

        Private Function ParamsOf(ByVal o As DrawObject) As List(Of Point)
            If o.Kind = ObjectTypes.Line Then Return New List(Of Point)(o.Points)
            Dim r As Rectangle = BoundsOf(o)
            Return New List(Of Point) From {r.Location, New Point(r.Right, r.Bottom)}
        End Function

        Private Sub SetObjectBounds(ByVal o As DrawObject, ByVal r As Rectangle)
            Select Case o.Kind
                Case ObjectTypes.Text
                    o.Box = New Rectangle(r.Location, Size.Empty)
                Case ObjectTypes.Line
                    Dim old As Rectangle = BoundsOf(o)
                    For i As Integer = 0 To o.Points.Count - 1
                        o.Points(i) = MapPoint(o.Points(i), old, r)
                    Next
                Case ObjectTypes.Group
                    Dim old As Rectangle = o.Box
                    For Each child As DrawObject In o.Children
                        MapShape(child, old, r)
                    Next
                    o.Box = r
                Case Else
                    o.Box = r
            End Select
        End Sub

        ''' <summary>Carries a point of rectangle a to the same place in rectangle b.</summary>
        Private Shared Function MapPoint(ByVal p As Point, ByVal a As Rectangle, ByVal b As Rectangle) As Point
            Dim x As Integer = b.X + (p.X - a.X)
            Dim y As Integer = b.Y + (p.Y - a.Y)
            If a.Width <> 0 Then x = b.X + CInt((p.X - a.X) * CDbl(b.Width) / a.Width)
            If a.Height <> 0 Then y = b.Y + CInt((p.Y - a.Y) * CDbl(b.Height) / a.Height)
            Return New Point(x, y)
        End Function

        Private Shared Sub MapShape(ByVal o As DrawObject, ByVal a As Rectangle, ByVal b As Rectangle)
            Select Case o.Kind
                Case ObjectTypes.Line
                    For i As Integer = 0 To o.Points.Count - 1
                        o.Points(i) = MapPoint(o.Points(i), a, b)
                    Next
                Case ObjectTypes.Text
                    o.Box = New Rectangle(MapPoint(o.Box.Location, a, b), Size.Empty)
                Case Else
                    Dim topLeft As Point = MapPoint(o.Box.Location, a, b)
                    Dim bottomRight As Point = MapPoint(New Point(o.Box.Right, o.Box.Bottom), a, b)
                    o.Box = Rectangle.FromLTRB(topLeft.X, topLeft.Y, bottomRight.X, bottomRight.Y)
                    For Each child As DrawObject In o.Children
                        MapShape(child, a, b)
                    Next
            End Select
        End Sub

        Private Shared Sub Translate(ByVal o As DrawObject, ByVal dx As Integer, ByVal dy As Integer)
            For i As Integer = 0 To o.Points.Count - 1
                o.Points(i) = New Point(o.Points(i).X + dx, o.Points(i).Y + dy)
            Next
            o.Box.Offset(dx, dy)
            For Each child As DrawObject In o.Children
                Translate(child, dx, dy)
            Next
        End Sub

        Private Function MakeFont(ByVal o As DrawObject) As Font
            Dim style As FontStyle = Drawing.FontStyle.Regular
            If (o.FontStyle And TextStyle.Bold) <> 0 Then style = style Or Drawing.FontStyle.Bold
            If (o.FontStyle And TextStyle.Italic) <> 0 Then style = style Or Drawing.FontStyle.Italic
            Dim em As Double = Math.Max(1, o.FontSize * UnitsPerInch() / 72)
            Return New Font(o.FontName, CSng(em), style, GraphicsUnit.Pixel)
        End Function

        Private Shared Function MakeTextFormat(ByVal o As DrawObject) As StringFormat
            Dim format As New StringFormat(StringFormat.GenericTypographic)
            format.FormatFlags = format.FormatFlags Or StringFormatFlags.NoWrap Or StringFormatFlags.MeasureTrailingSpaces
            format.Alignment = If(o.HAlign = TextHAlign.Center, StringAlignment.Center, StringAlignment.Near)
            Return format
        End Function

        ''' <summary>The size of an object's text in page units.</summary>
        Private Function MeasureText(ByVal o As DrawObject) As Size
            If measureGraphics Is Nothing Then
                measureBitmap = New Bitmap(1, 1)
                measureGraphics = Graphics.FromImage(measureBitmap)
            End If
            Using f As Font = MakeFont(o), format As StringFormat = MakeTextFormat(o)
                Dim lines As Integer = If(o.Text, "").Split(ControlChars.Lf).Length
                Dim height As Integer = CInt(Math.Ceiling(lines * f.GetHeight(measureGraphics)))
                If String.IsNullOrEmpty(o.Text) Then Return New Size(0, height)
                Return New Size(CInt(Math.Ceiling(measureGraphics.MeasureString(o.Text, f, PointF.Empty, format).Width)), height)
            End Using
        End Function

#End Region

#Region "Metafiles"

        ''' <summary>The pen and brush a metafile's drawing records use.</summary>
        Private Class GdiState
            Public PenColor As Color = Color.Black
            Public PenWidth As Integer = 1
            Public PenStyle As LineStyle = LineStyle.Solid
            Public BrushColor As Color = Color.White
            Public BrushStyle As FillStyle = FillStyle.Solid

            Public Function Copy() As GdiState
                Return DirectCast(MemberwiseClone(), GdiState)
            End Function
        End Class

        ''' <summary>An entry of the metafile's object table: a pen, a brush, or another object.</summary>
        Private Class GdiObject
            Public Kind As Char
            Public Color As Color
            Public Style As Integer
            Public Width As Integer
        End Class

        ''' <summary>
        ''' Reads a Windows Metafile into a group with one part per drawing record, in record order:
        ''' Rectangle, RoundRect, Ellipse, Polyline and TextOut, drawn with the pen and brush selected
        ''' (text in the style of a new object). SaveDC opens a nested group and RestoreDC closes it.
        ''' With the placeable header, its box is the group's frame and its units an inch are scaled to
        ''' the page's; without it, SetWindowOrg and SetWindowExt (or the parts) give the frame, one
        ''' logical unit to a page unit. Other records are passed over.
        ''' </summary>
        Private Function ReadMetafile(ByVal fileName As String) As DrawObject
            Dim data() As Byte = File.ReadAllBytes(fileName)
            Dim pos As Integer = 0
            Dim scale As Double = 1
            Dim originX As Integer = 0, originY As Integer = 0
            Dim frame As Rectangle = Rectangle.Empty
            Dim hasFrame As Boolean = False
            If data.Length >= 22 AndAlso BitConverter.ToUInt32(data, 0) = &H9AC6CDD7UI Then
                originX = BitConverter.ToInt16(data, 6)
                originY = BitConverter.ToInt16(data, 8)
                Dim inch As Integer = BitConverter.ToUInt16(data, 14)
                If inch > 0 Then scale = UnitsPerInch() / inch
                frame = New Rectangle(picLeftValue, picTopValue, CInt((BitConverter.ToInt16(data, 10) - originX) * scale),
                                      CInt((BitConverter.ToInt16(data, 12) - originY) * scale))
                hasFrame = True
                pos = 22
            End If
            If data.Length < pos + 18 OrElse (BitConverter.ToUInt16(data, pos + 4) <> &H300 AndAlso BitConverter.ToUInt16(data, pos + 4) <> &H100) Then
                Throw New InvalidDataException(fileName & " is not a Windows Metafile.")
            End If
            pos += BitConverter.ToUInt16(data, pos + 2) * 2

            Dim root As New DrawObject With {.Kind = ObjectTypes.Group}
            Dim groups As New Stack(Of DrawObject)
            Dim states As New Stack(Of GdiState)
            Dim state As New GdiState
            Dim table As New List(Of GdiObject)
            groups.Push(root)

            Dim word = Function(at As Integer) CInt(BitConverter.ToInt16(data, at))
            Dim toPage = Function(x As Integer, y As Integer) New Point(picLeftValue + CInt((x - originX) * scale),
                                                                        picTopValue + CInt((y - originY) * scale))
            Dim boxAt = Function(at As Integer) Rectangle.FromLTRB(toPage(word(at + 6), 0).X, toPage(0, word(at + 4)).Y,
                                                                   toPage(word(at + 2), 0).X, toPage(0, word(at)).Y)
            Dim addToTable = Sub(entry As GdiObject)
                                 Dim free As Integer = table.IndexOf(Nothing)
                                 If free < 0 Then table.Add(entry) Else table(free) = entry
                             End Sub
            Dim addPart = Sub(part As DrawObject)
                              part.CopyStyleFrom(ownObjects(DefaultHandle))
                              part.PenColor = state.PenColor
                              part.PenWidth = state.PenWidth
                              part.PenStyle = state.PenStyle
                              part.BrushColor = state.BrushColor
                              part.BrushStyle = state.BrushStyle
                              groups.Peek().Children.Add(part)
                          End Sub
            Dim closeGroup = Sub()
                                 Dim inner As DrawObject = groups.Pop()
                                 state = states.Pop()
                                 If inner.Children.Count = 0 Then Return
                                 inner.Box = UnionOf(inner.Children)
                                 groups.Peek().Children.Add(inner)
                             End Sub

            Do While pos + 6 <= data.Length
                Dim recordSize As Long = BitConverter.ToUInt32(data, pos)
                Dim func As Integer = BitConverter.ToUInt16(data, pos + 4)
                Dim p As Integer = pos + 6
                If func = 0 OrElse recordSize < 3 Then Exit Do
                Select Case func
                    Case &H20B ' SetWindowOrg
                        If Not hasFrame Then
                            originY = word(p)
                            originX = word(p + 2)
                        End If
                    Case &H20C ' SetWindowExt
                        If Not hasFrame Then
                            frame = New Rectangle(picLeftValue, picTopValue, word(p + 2), word(p))
                            hasFrame = True
                        End If
                    Case &H2FA ' CreatePenIndirect
                        addToTable(New GdiObject With {.Kind = "P"c, .Style = word(p), .Width = word(p + 2),
                                                       .Color = Color.FromArgb(data(p + 6), data(p + 7), data(p + 8))})
                    Case &H2FC ' CreateBrushIndirect
                        addToTable(New GdiObject With {.Kind = "B"c, .Style = word(p),
                                                       .Color = Color.FromArgb(data(p + 2), data(p + 3), data(p + 4))})
                    Case &H2FB, &HF7, &H1F9, &H142, &H6FF ' font, palette, pattern brushes, region
                        addToTable(New GdiObject With {.Kind = "X"c})
                    Case &H12D ' SelectObject
                        Dim entry As GdiObject = If(word(p) < table.Count, table(word(p)), Nothing)
                        If entry Is Nothing Then Throw New InvalidDataException(fileName & " selects an object it has not made.")
                        If entry.Kind = "P"c Then
                            state.PenColor = entry.Color
                            state.PenWidth = Math.Max(1, entry.Width)
                            ' PS_DASH 1, PS_DOT 2 and PS_NULL 5 have the numbers of the LineStyle values.
                            state.PenStyle = If(entry.Style = 1 OrElse entry.Style = 2 OrElse entry.Style = 5, CType(entry.Style, LineStyle), LineStyle.Solid)
                        ElseIf entry.Kind = "B"c Then
                            state.BrushColor = entry.Color
                            state.BrushStyle = If(entry.Style = 1, FillStyle.Transparent, FillStyle.Solid)
                        End If
                    Case &H1F0 ' DeleteObject
                        If word(p) < table.Count Then table(word(p)) = Nothing
                    Case &H1E ' SaveDC
                        states.Push(state)
                        state = state.Copy()
                        groups.Push(New DrawObject With {.Kind = ObjectTypes.Group})
                    Case &H127 ' RestoreDC: -n goes back n levels, n to the n-th saved one
                        Dim levels As Integer = If(word(p) < 0, -word(p), states.Count - word(p) + 1)
                        For i As Integer = 1 To Math.Min(levels, states.Count)
                            closeGroup()
                        Next
                    Case &H41B ' Rectangle
                        addPart(New DrawObject With {.Kind = ObjectTypes.Rectangle, .Box = boxAt(p)})
                    Case &H418 ' Ellipse
                        addPart(New DrawObject With {.Kind = ObjectTypes.Ellipse, .Box = boxAt(p)})
                    Case &H61C ' RoundRect
                        addPart(New DrawObject With {.Kind = ObjectTypes.RoundRect, .Box = boxAt(p + 4),
                                                     .Corner = New Size(CInt(word(p + 2) * scale), CInt(word(p) * scale))})
                    Case &H325 ' Polyline
                        Dim part As New DrawObject With {.Kind = ObjectTypes.Line}
                        For i As Integer = 0 To word(p) - 1
                            part.Points.Add(toPage(word(p + 2 + i * 4), word(p + 4 + i * 4)))
                        Next
                        addPart(part)
                    Case &H521 ' TextOut
                        Dim count As Integer = word(p)
                        Dim after As Integer = p + 2 + ((count + 1) \ 2) * 2
                        addPart(New DrawObject With {.Kind = ObjectTypes.Text, .Text = Encoding.GetEncoding(1252).GetString(data, p + 2, count),
                                                     .Box = New Rectangle(toPage(word(after + 2), word(after)), Size.Empty)})
                End Select
                pos = CInt(pos + recordSize * 2)
            Loop
            Do While states.Count > 0
                closeGroup()
            Loop
            root.Box = If(hasFrame, frame, UnionOf(root.Children))
            Return root
        End Function

        Private Function UnionOf(ByVal parts As List(Of DrawObject)) As Rectangle
            If parts.Count = 0 Then Return New Rectangle(picLeftValue, picTopValue, 0, 0)
            Dim r As Rectangle = BoundsOf(parts(0))
            For Each part As DrawObject In parts
                r = Rectangle.Union(r, BoundsOf(part))
            Next
            Return r
        End Function

#End Region

#Region "Painting"

        ''' <summary>Screen pixels per page unit.</summary>
        Private Function ViewScale() As Double
            If picWidthValue <= 0 OrElse picHeightValue <= 0 Then Return 1
            If autoScaleValue <> BTIS.MetaDraw.AutoScaleMode.Off Then
                Return Math.Max(0.0001, Math.Min(ClientSize.Width / picWidthValue, ClientSize.Height / picHeightValue))
            End If
            Return Math.Max(0.0001, zoomFactorValue * screenDpi / UnitsPerInch())
        End Function

        ''' <summary>Where the page's top left corner is on screen, scrolling included.</summary>
        Private Function PageOrigin() As PointF
            Dim s As Double = ViewScale()
            Dim x As Double = Math.Max(0, (ClientSize.Width - picWidthValue * s) / 2)
            Dim y As Double = Math.Max(0, (ClientSize.Height - picHeightValue * s) / 2)
            Return New PointF(CSng(x + AutoScrollPosition.X), CSng(y + AutoScrollPosition.Y))
        End Function

        Private Sub UpdateLayout()
            If layingOut Then Return
            layingOut = True
            Try
                Dim s As Double = ViewScale()
                Dim pageSize As New Size(CInt(picWidthValue * s), CInt(picHeightValue * s))
                ' Width and Height, not ClientSize: scroll bars already shown must not keep themselves.
                Dim scroll As Boolean = autoScaleValue = BTIS.MetaDraw.AutoScaleMode.Off AndAlso
                                        (pageSize.Width > Width OrElse pageSize.Height > Height)
                ' Setting AutoScrollMinSize turns AutoScroll on, so it comes first.
                AutoScrollMinSize = If(scroll, pageSize, Size.Empty)
                AutoScroll = scroll
            Finally
                layingOut = False
            End Try
            Invalidate()
        End Sub

        Private Function ToPage(ByVal screen As Point) As Point
            Dim s As Double = ViewScale()
            Dim origin As PointF = PageOrigin()
            Return New Point(picLeftValue + CInt((screen.X - origin.X) / s), picTopValue + CInt((screen.Y - origin.Y) / s))
        End Function

        Private Function ToScreen(ByVal page As Point) As Point
            Dim s As Double = ViewScale()
            Dim origin As PointF = PageOrigin()
            Return New Point(CInt(origin.X + (page.X - picLeftValue) * s), CInt(origin.Y + (page.Y - picTopValue) * s))
        End Function

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            Using g As Graphics = CreateGraphics()
                If g.DpiX > 0 Then screenDpi = g.DpiX
            End Using
            UpdateLayout()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            UpdateLayout()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If picWidthValue <= 0 OrElse picHeightValue <= 0 Then Return
            Dim g As Graphics = e.Graphics
            Dim s As Double = ViewScale()
            Dim origin As PointF = PageOrigin()
            g.FillRectangle(Brushes.White, origin.X, origin.Y, CSng(picWidthValue * s), CSng(picHeightValue * s))
            If gridShowValue <> GridView.None Then DrawGrid(g)
            g.TranslateTransform(origin.X, origin.Y)
            g.ScaleTransform(CSng(s), CSng(s))
            g.TranslateTransform(-picLeftValue, -picTopValue)
            DrawObjects(g, s, showInvisibleValue)
            g.ResetTransform()
            g.DrawRectangle(Pens.Gray, origin.X, origin.Y, CSng(picWidthValue * s), CSng(picHeightValue * s))
            For Each o As DrawObject In topObjects
                If o.Selected AndAlso editModeValue <> EditMode.None AndAlso (o.Visible OrElse showInvisibleValue) Then DrawGrips(g, o)
            Next
        End Sub

        Private Sub DrawGrid(ByVal g As Graphics)
            If gridWidthValue <= 0 OrElse gridHeightValue <= 0 Then Return
            Dim s As Double = ViewScale()
            If gridWidthValue * s < 4 OrElse gridHeightValue * s < 4 Then Return
            Using b As New SolidBrush(gridColorValue)
                For x As Integer = picLeftValue To picLeftValue + picWidthValue Step gridWidthValue
                    For y As Integer = picTopValue To picTopValue + picHeightValue Step gridHeightValue
                        Dim p As Point = ToScreen(New Point(x, y))
                        g.FillRectangle(b, p.X, p.Y, 1, 1)
                    Next
                Next
            End Using
        End Sub

        ''' <summary>Draws the page's objects with a transform from page units already set.</summary>
        Private Sub DrawObjects(ByVal g As Graphics, ByVal s As Double, ByVal withInvisible As Boolean)
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            For Each o As DrawObject In topObjects
                PaintObject(g, o, s, withInvisible)
            Next
        End Sub

        Private Sub PaintObject(ByVal g As Graphics, ByVal o As DrawObject, ByVal s As Double, ByVal withInvisible As Boolean)
            If Not o.Visible AndAlso Not withInvisible Then Return
            Dim pen As Pen = Nothing
            If o.PenStyle <> LineStyle.None Then
                pen = New Pen(o.PenColor, CSng(Math.Max(1, o.PenWidth) / s))
                If o.PenStyle = LineStyle.Dash Then pen.DashStyle = DashStyle.Dash
                If o.PenStyle = LineStyle.Dot Then pen.DashStyle = DashStyle.Dot
            End If
            Dim fill As Boolean = o.BrushStyle = FillStyle.Solid
            Try
                Select Case o.Kind
                    Case ObjectTypes.Group
                        For Each child As DrawObject In o.Children
                            PaintObject(g, child, s, withInvisible)
                        Next
                    Case ObjectTypes.Line
                        If pen IsNot Nothing AndAlso o.Points.Count >= 2 Then g.DrawLines(pen, o.Points.ToArray())
                    Case ObjectTypes.Rectangle
                        If fill Then
                            Using b As New SolidBrush(o.BrushColor)
                                g.FillRectangle(b, o.Box)
                            End Using
                        End If
                        If pen IsNot Nothing Then g.DrawRectangle(pen, o.Box)
                    Case ObjectTypes.Ellipse
                        If fill Then
                            Using b As New SolidBrush(o.BrushColor)
                                g.FillEllipse(b, o.Box)
                            End Using
                        End If
                        If pen IsNot Nothing Then g.DrawEllipse(pen, o.Box)
                    Case ObjectTypes.RoundRect
                        Using path As GraphicsPath = RoundRectPath(o)
                            If fill Then
                                Using b As New SolidBrush(o.BrushColor)
                                    g.FillPath(b, path)
                                End Using
                            End If
                            If pen IsNot Nothing Then g.DrawPath(pen, path)
                        End Using
                    Case ObjectTypes.Picture
                        If o.Image IsNot Nothing Then
                            g.DrawImage(o.Image, o.Box)
                        Else
                            Using blank As New Pen(Color.Silver, CSng(1 / s))
                                g.DrawRectangle(blank, o.Box)
                            End Using
                        End If
                    Case ObjectTypes.Text
                        If o.Text.Length > 0 Then
                            Dim r As Rectangle = BoundsOf(o)
                            Dim x As Single = If(o.HAlign = TextHAlign.Center, r.X + r.Width / 2.0F, r.X)
                            Using f As Font = MakeFont(o), b As New SolidBrush(o.TextColor), format As StringFormat = MakeTextFormat(o)
                                g.DrawString(o.Text, f, b, New PointF(x, r.Y), format)
                            End Using
                        End If
                End Select
            Finally
                If pen IsNot Nothing Then pen.Dispose()
            End Try
        End Sub

        Private Shared Function RoundRectPath(ByVal o As DrawObject) As GraphicsPath
            Dim r As Rectangle = o.Box
            Dim w As Integer = o.Corner.Width, h As Integer = o.Corner.Height
            If w <= 0 OrElse h <= 0 Then
                w = Math.Min(r.Width, r.Height) \ 3
                h = w
            End If
            w = Math.Max(1, Math.Min(w, r.Width))
            h = Math.Max(1, Math.Min(h, r.Height))
            Dim path As New GraphicsPath
            path.AddArc(r.Left, r.Top, w, h, 180, 90)
            path.AddArc(r.Right - w, r.Top, w, h, 270, 90)
            path.AddArc(r.Right - w, r.Bottom - h, w, h, 0, 90)
            path.AddArc(r.Left, r.Bottom - h, w, h, 90, 90)
            path.CloseFigure()
            Return path
        End Function

        ''' <summary>Grip positions on screen: a line's ends, or a box's corners and edge middles.</summary>
        Private Function GripsOf(ByVal o As DrawObject) As List(Of Point)
            Dim grips As New List(Of Point)
            Select Case o.Kind
                Case ObjectTypes.Line
                    For Each p As Point In o.Points
                        grips.Add(ToScreen(p))
                    Next
                Case ObjectTypes.Text
                Case Else
                    Dim r As Rectangle = BoundsOf(o)
                    Dim a As Point = ToScreen(r.Location)
                    Dim b As Point = ToScreen(New Point(r.Right, r.Bottom))
                    Dim mx As Integer = (a.X + b.X) \ 2, my As Integer = (a.Y + b.Y) \ 2
                    grips.AddRange({a, New Point(mx, a.Y), New Point(b.X, a.Y), New Point(b.X, my),
                                    b, New Point(mx, b.Y), New Point(a.X, b.Y), New Point(a.X, my)})
            End Select
            Return grips
        End Function

        Private Sub DrawGrips(ByVal g As Graphics, ByVal o As DrawObject)
            Dim r As Rectangle = BoundsOf(o)
            Dim a As Point = ToScreen(r.Location)
            Dim b As Point = ToScreen(New Point(r.Right, r.Bottom))
            Using outline As New Pen(Color.Blue) With {.DashStyle = DashStyle.Dot}
                g.DrawRectangle(outline, a.X, a.Y, b.X - a.X, b.Y - a.Y)
            End Using
            For Each p As Point In GripsOf(o)
                g.FillRectangle(Brushes.White, p.X - GripSize \ 2, p.Y - GripSize \ 2, GripSize, GripSize)
                g.DrawRectangle(Pens.Black, p.X - GripSize \ 2, p.Y - GripSize \ 2, GripSize, GripSize)
            Next
        End Sub

        ''' <summary>
        ''' The page as a bitmap at 100 dots an inch with the given margins, for the clipboard and the
        ''' print. Invisible objects are left out when ExportOptions holds HideInvisible.
        ''' </summary>
        Private Function RenderPage(ByVal marginX As Integer, ByVal marginY As Integer) As Bitmap
            Dim s As Double = ExportDpi / UnitsPerInch()
            Dim page As New Bitmap(Math.Max(1, CInt(picWidthValue * s) + 2 * marginX), Math.Max(1, CInt(picHeightValue * s) + 2 * marginY))
            Using g As Graphics = Graphics.FromImage(page)
                g.Clear(Color.White)
                g.SetClip(New Rectangle(marginX, marginY, CInt(picWidthValue * s), CInt(picHeightValue * s)))
                g.TranslateTransform(marginX, marginY)
                g.ScaleTransform(CSng(s), CSng(s))
                g.TranslateTransform(-picLeftValue, -picTopValue)
                DrawObjects(g, s, (ExportOptions And ExportFlags.HideInvisible) = 0)
            End Using
            Return page
        End Function

#End Region

#Region "Mouse"

        Private Function Snap(ByVal p As Point) As Point
            If Not GridAlign OrElse gridWidthValue <= 0 OrElse gridHeightValue <= 0 Then Return p
            Return New Point(picLeftValue + SnapLength(p.X - picLeftValue, gridWidthValue),
                             picTopValue + SnapLength(p.Y - picTopValue, gridHeightValue))
        End Function

        Private Function SnapLength(ByVal length As Integer, ByVal grid As Integer) As Integer
            If Not GridAlign OrElse grid <= 0 Then Return length
            Return CInt(Math.Round(length / grid)) * grid
        End Function

        Private Sub RaiseChange(ByVal changeType As Integer, ByVal bit As EventMasks)
            If (EventMask And bit) <> 0 Then RaiseEvent Change(Me, New ChangeEventArgs(changeType))
        End Sub

        ''' <summary>The topmost shown object at a page point; only objects with a hotspot if asked.</summary>
        Private Function HitTest(ByVal p As Point, ByVal hotSpotsOnly As Boolean) As DrawObject
            Dim tolerance As Double = HitTolerance / ViewScale()
            For i As Integer = topObjects.Count - 1 To 0 Step -1
                Dim o As DrawObject = topObjects(i)
                If Not o.Visible AndAlso Not showInvisibleValue Then Continue For
                If hotSpotsOnly AndAlso o.HotSpot = 0 Then Continue For
                If Hits(o, p, tolerance) Then Return o
            Next
            Return Nothing
        End Function

        Private Function Hits(ByVal o As DrawObject, ByVal p As Point, ByVal tolerance As Double) As Boolean
            Dim r As RectangleF = BoundsOf(o)
            Dim outer As RectangleF = RectangleF.Inflate(r, CSng(tolerance), CSng(tolerance))
            Select Case o.Kind
                Case ObjectTypes.Line
                    For i As Integer = 1 To o.Points.Count - 1
                        If DistanceToSegment(p, o.Points(i - 1), o.Points(i)) <= tolerance Then Return True
                    Next
                    Return False
                Case ObjectTypes.Rectangle, ObjectTypes.RoundRect, ObjectTypes.Ellipse
                    If o.BrushStyle = FillStyle.Solid Then Return outer.Contains(p)
                    Dim inner As RectangleF = RectangleF.Inflate(r, CSng(-tolerance), CSng(-tolerance))
                    Return outer.Contains(p) AndAlso Not inner.Contains(p)
                Case Else
                    Return outer.Contains(p)
            End Select
        End Function

        Private Shared Function DistanceToSegment(ByVal p As Point, ByVal a As Point, ByVal b As Point) As Double
            Dim dx As Double = b.X - a.X, dy As Double = b.Y - a.Y
            Dim t As Double = 0
            If dx <> 0 OrElse dy <> 0 Then t = Math.Max(0, Math.Min(1, ((p.X - a.X) * dx + (p.Y - a.Y) * dy) / (dx * dx + dy * dy)))
            Dim cx As Double = a.X + t * dx - p.X, cy As Double = a.Y + t * dy - p.Y
            Return Math.Sqrt(cx * cx + cy * cy)
        End Function

        ''' <summary>The grip of the only selected object under a screen point, allowed by EditFlags.</summary>
        Private Function GripAt(ByVal screen As Point, ByRef owner As DrawObject) As Integer
            owner = Nothing
            For Each o As DrawObject In topObjects
                If o.Selected Then
                    If owner IsNot Nothing Then Return -1
                    owner = o
                End If
            Next
            If owner Is Nothing Then Return -1
            Dim allowed As EditFlags = If(owner.Kind = ObjectTypes.Line, EditFlags.EditParams, EditFlags.Resize)
            If (editFlagsValue And allowed) = 0 Then Return -1
            Dim grips As List(Of Point) = GripsOf(owner)
            For i As Integer = 0 To grips.Count - 1
                If Math.Abs(grips(i).X - screen.X) <= GripSize AndAlso Math.Abs(grips(i).Y - screen.Y) <= GripSize Then Return i
            Next
            Return -1
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left OrElse picWidthValue <= 0 Then Return
            Dim p As Point = ToPage(e.Location)
            leftButtonDown = True
            mouseDownAt = e.Location
            dragChanged = False
            Select Case editModeValue
                Case EditMode.None
                    drag = DragAction.Clicking
                Case EditMode.Line, EditMode.Rectangle
                    StartDrawing(p)
                Case EditMode.User1
                    StartEditing(e.Location, p)
            End Select
        End Sub

        Private Sub StartDrawing(ByVal p As Point)
            Dim start As Point = Snap(p)
            Dim o As New DrawObject
            o.CopyStyleFrom(ownObjects(DefaultHandle))
            If editModeValue = EditMode.Line Then
                o.Kind = ObjectTypes.Line
                o.Points.Add(start)
                o.Points.Add(start)
            Else
                o.Kind = ObjectTypes.Rectangle
                o.Box = New Rectangle(start, Size.Empty)
            End If
            AddToDrawing(o)
            drag = DragAction.Drawing
            dragObject = o
            dragStart = start
            RaiseChange(2, EventMasks.Drawing)
        End Sub

        Private Sub StartEditing(ByVal screen As Point, ByVal p As Point)
            Dim owner As DrawObject = Nothing
            Dim grip As Integer = GripAt(screen, owner)
            If grip >= 0 Then
                currentHandle = owner.Handle
                drag = If(owner.Kind = ObjectTypes.Line, DragAction.MovingPoint, DragAction.Resizing)
                dragObject = owner
                dragSnapshot = owner.CopyShape()
                dragGrip = grip
                dragStart = p
                Return
            End If
            Dim hit As DrawObject = HitTest(p, False)
            If hit Is Nothing OrElse Not hit.Selected Then
                For Each o As DrawObject In topObjects
                    o.Selected = False
                Next
            End If
            If hit Is Nothing Then
                currentHandle = BackgroundHandle
            Else
                hit.Selected = True
                currentHandle = hit.Handle
            End If
            Invalidate()
            RaiseChange(1, EventMasks.Selection)
            ' The handler may have refused the selection, or let the button up (DoEvents) already.
            If hit IsNot Nothing AndAlso hit.Selected AndAlso byHandle.ContainsKey(hit.Handle) AndAlso
               (editFlagsValue And EditFlags.Move) <> 0 AndAlso leftButtonDown Then
                drag = DragAction.Moving
                dragObject = hit
                dragStart = p
                dragApplied = Size.Empty
            End If
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If drag = DragAction.None OrElse drag = DragAction.Clicking Then Return
            If Not dragChanged AndAlso Math.Abs(e.X - mouseDownAt.X) < 3 AndAlso Math.Abs(e.Y - mouseDownAt.Y) < 3 Then Return
            Dim p As Point = ToPage(e.Location)
            Dim o As DrawObject = dragObject
            Select Case drag
                Case DragAction.Drawing
                    Dim pt As Point = Snap(p)
                    If o.Kind = ObjectTypes.Line Then
                        o.Points(1) = pt
                    Else
                        o.Box = Rectangle.FromLTRB(Math.Min(dragStart.X, pt.X), Math.Min(dragStart.Y, pt.Y),
                                                   Math.Max(dragStart.X, pt.X), Math.Max(dragStart.Y, pt.Y))
                    End If
                Case DragAction.Moving
                    Dim moved As New Size(SnapLength(p.X - dragStart.X, gridWidthValue), SnapLength(p.Y - dragStart.Y, gridHeightValue))
                    Translate(o, moved.Width - dragApplied.Width, moved.Height - dragApplied.Height)
                    dragApplied = moved
                Case DragAction.MovingPoint
                    o.Points(dragGrip) = Snap(p)
                Case DragAction.Resizing
                    o.RestoreShape(dragSnapshot)
                    Dim r As Rectangle = BoundsOf(o)
                    Dim dx As Integer = SnapLength(p.X - dragStart.X, gridWidthValue)
                    Dim dy As Integer = SnapLength(p.Y - dragStart.Y, gridHeightValue)
                    Dim l As Integer = r.Left, t As Integer = r.Top, rt As Integer = r.Right, b As Integer = r.Bottom
                    If dragGrip = 0 OrElse dragGrip = 6 OrElse dragGrip = 7 Then l += dx
                    If dragGrip >= 2 AndAlso dragGrip <= 4 Then rt += dx
                    If dragGrip <= 2 Then t += dy
                    If dragGrip >= 4 AndAlso dragGrip <= 6 Then b += dy
                    Dim newBounds As Rectangle = Rectangle.FromLTRB(Math.Min(l, rt), Math.Min(t, b), Math.Max(l, rt), Math.Max(t, b))
                    If newBounds.Width < 1 Then newBounds.Width = 1
                    If newBounds.Height < 1 Then newBounds.Height = 1
                    SetObjectBounds(o, newBounds)
            End Select
            dragChanged = True
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If e.Button <> MouseButtons.Left Then Return
            leftButtonDown = False
            Dim action As DragAction = drag
            Dim o As DrawObject = dragObject
            drag = DragAction.None
            dragObject = Nothing
            Select Case action
                Case DragAction.Clicking
                    If Not HotSpots OrElse Math.Abs(e.X - mouseDownAt.X) > HitTolerance OrElse Math.Abs(e.Y - mouseDownAt.Y) > HitTolerance Then Return
                    Dim p As Point = ToPage(e.Location)
                    Dim hit As DrawObject = HitTest(p, True)
                    If hit Is Nothing Then Return
                    currentHandle = hit.Handle
                    RaiseEvent HitObject(Me, New HitObjectEventArgs(p.X, p.Y))
                    RaiseEvent OnHotSpot(Me, New HotSpotEventArgs(p.X, p.Y))
                Case DragAction.Drawing
                    If Not byHandle.ContainsKey(o.Handle) Then Return
                    Dim r As Rectangle = BoundsOf(o)
                    If (o.Kind = ObjectTypes.Line AndAlso o.Points(0) = o.Points(1)) OrElse
                       (o.Kind <> ObjectTypes.Line AndAlso (r.Width = 0 OrElse r.Height = 0)) Then
                        RemoveFromDrawing(o)
                        Invalidate()
                        Return
                    End If
                    currentHandle = o.Handle
                    RaiseChange(11, EventMasks.Drawing)
                Case DragAction.Moving
                    If Not dragChanged OrElse Not byHandle.ContainsKey(o.Handle) Then Return
                    currentHandle = o.Handle
                    RaiseChange(3, EventMasks.MoveResize)
                Case DragAction.Resizing, DragAction.MovingPoint
                    If Not dragChanged OrElse Not byHandle.ContainsKey(o.Handle) Then Return
                    currentHandle = o.Handle
                    RaiseChange(4, EventMasks.MoveResize)
            End Select
            Invalidate()
        End Sub

#End Region

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                If measureGraphics IsNot Nothing Then measureGraphics.Dispose()
                If measureBitmap IsNot Nothing Then measureBitmap.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
