' Shows and edits one account's organization chart on a MetaDraw control, keeping the shared orec
' records and the drawn objects in step. Records are loaded through getDBS and drawn by
' drawOchart. Each drawn object carries its orec index in ObjTag, and each record keeps its
' current drawing handle in monumber, so both are refreshed whenever objects are created or
' redrawn. Edits arrive through toolbar handlers and the mDraw Change event: new blocks come from
' a dialog, NewLine records new lines, and moveOrgObject handles moves and resizes, dragging
' influence lines and their arrowheads along with their blocks. Deletions mark records with
' delflag "9", which drawing and hit-testing skip, and saveDBS writes the records back.
Imports BTIS.MetaDraw

Public Class frmOrgChart
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Backing field for accountName. Load overwrites it with activeAccountName, so a value
    ''' assigned through the property before the form loads does not survive loading.
    ''' </summary>
    Dim accountNameHolder As String
    ''' <summary>
    ''' Angle in radians, about 30 degrees, that arrows adds to and subtracts from a line's
    ''' direction to spread the two arms of each arrowhead.
    ''' </summary>
    Const PI_6 As Double = 0.5236
    Dim b(4) As String
    Dim lin(4) As linetype
    Dim lins As Short

    Dim startdsP As String
    Dim startdsS As String
    Dim enddsP As String
    Dim enddsS As String


    ''' <summary>
    ''' Holds "normal" or "edit". The edit toolbar handler sets "edit"; setDrawPage, setViewMode and
    ''' leaving edit set "normal". The Close menu reads it to warn before unsaved edits are dropped.
    ''' </summary>
    Dim viewMode As String
    ''' <summary>
    ''' Handle that was current when mDraw last reported a hit.
    ''' </summary>
    Dim hitObjHandle As Integer

    ''' <summary>
    ''' Tracks the Show/Hide influence-line buttons. Copy and Print read it: while it is False,
    ''' export uses HideInvisible, so the hidden influence lines and arrowheads stay out of the
    ''' output.
    ''' </summary>
    Dim showLinesFlag As Boolean
    Dim colitems() As Short
    Dim rowitems() As Short

    ''' <summary>
    ''' Exposes the account name held by the form; reading it after Load gives the activeAccountName
    ''' that Load copied in.
    ''' </summary>
    Public Property accountName() As String
        Get
            Return accountNameHolder
        End Get
        Set(ByVal value As String)
            accountNameHolder = value
        End Set
    End Property


    ''' <summary>
    ''' Sizes the form, resets the drawing page, then loads and draws the active account. Zoom is
    ''' then fixed at 0.9 with autoscaling off, and influence lines start out excluded from export.
    ''' </summary>
    Private Sub frmOrgChart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form opens at 805 by 630. This must come before setDrawPage, which sizes mDraw from
        ' the client area.
        Me.Width = 805
        Me.Height = 630

        setDrawPage()
        accountNameHolder = activeAccountName

        Me.Text = "Organization Chart: " & activeAccountName

        Dim j As Boolean = False
        ' loadaccount discards any records, reloads them through getDBS and draws them onto the
        ' page that setDrawPage just cleared, so it must follow setDrawPage.
        loadaccount()
        ' ilines 0 is the hidden state that cmdOpMode index 3 toggles from; its next toggle shows
        ' influence lines and sets -1.
        ilines = 0
        mDraw.AutoScale = BTIS.MetaDraw.AutoScaleMode.Off
        mDraw.ZoomFactor = 0.9

        showLinesFlag = False

    End Sub
    ''' <summary>
    ''' Empties the drawing and returns the page and the form to plain viewing. Zeroing PicWidth and
    ''' PicHeight and clearing drop the old objects; then a 9 by 6 inch page of 9000 by 6000 is set
    ''' and events are masked off. The power chart control is hidden, the edit toolbar gives way to
    ''' the influence-line toolbar, opmode becomes 1 and editing is switched off. Load,
    ''' refreshOchart and leaving edit without saving all call it before redrawing. It returns True.
    ''' </summary>
    Function setDrawPage() As Boolean
        mDraw.PicWidth = 0
        mDraw.PicHeight = 0
        mDraw.Clear()

        mDraw.ScaleUnits = BTIS.MetaDraw.ScaleUnits.Inches
        mDraw.OrigWidth = 9
        mDraw.OrigHeight = 6
        mDraw.PicLeft = 0
        mDraw.PicTop = 0
        mDraw.PicWidth = 9000
        mDraw.PicHeight = 6000
        mDraw.EventMask = BTIS.MetaDraw.EventMasks.None

        mDrawPC.Visible = False

        mDraw.Top = 50
        mDraw.Left = 5
        ' mDraw keeps a 5-pixel margin left and right and sits 50 pixels down with 15 pixels spare
        ' below; a client area of 789 by 591 gives an mDraw of 779 by 526.
        mDraw.Width = Me.ClientRectangle.Width - 10
        mDraw.Height = Me.ClientRectangle.Height - 65

        chrtscale = "norm"
        viewMode = "normal"
        ToolStripEdit.Visible = False
        ToolStripInfluenceLines.Visible = True
        ' opmode 1 is the value that cmdOpMode and the save branch of cmdNewOrgObj test for.
        opmode = 1
        mDraw.EditMode = BTIS.MetaDraw.EditMode.None
        ' Hot spots are on, so the OnHotSpot handler can open a block's contact form when a block
        ' is clicked.
        mDraw.HotSpots = True

        mDraw.GridAlign = True
        Return True

    End Function
    ''' <summary>
    ''' Redraws the chart from the records already in memory without reading the database.
    ''' setDrawPage empties the page, drawOchart rebuilds the non-deleted objects, and the wait
    ''' cursor covers the redraw. It returns True.
    ''' </summary>
    Function refreshOchart() As Boolean

        'set chart parameters 
        Dim retcod As Boolean = False
        Cursor.Current = Cursors.WaitCursor
        setDrawPage()
        drawOchart()

        Cursor.Current = Cursors.Default

        ' Redrawing recreates influence lines as invisible objects, so ilines goes back to 0, the
        ' hidden state.
        ilines = 0
        mDraw.ZoomFactor = 0.9
        Return True

    End Function
    Private Sub frmOrgChart_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub

    Private Sub frmOrgChart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub
    ''' <summary>
    ''' Dispatches the chart toolbar commands by index. Index 0 adds a block, 1 to 3 arm the line
    ''' tools, 4 asks whether to save or discard edits, and 5 deletes the selected object. title is
    ''' the shared global that these message boxes and NewBlock also write.
    ''' </summary>
    Private Sub cmdNewOrgObj(ByVal index As Integer)

        Select Case index

            ' When crecs is 30 or more, the warning shows and NewBlock is not called, so no entry
            ' dialog opens.
            Case 0
                'new block
                If crecs >= 30 Then
                    Dim msg As String
                    msg = "This Org Chart already contains the maximum of 30 Entries."
                    Dim icon As Object
                    icon = MsgBoxStyle.Exclamation
                    title = "Chart Add Org Block"
                    Dim retcod As Integer
                    retcod = MsgBox(msg, icon, title)
                    Exit Sub
                End If

                ' NewBlock runs the entry dialog, draws the block at 100,100 and fills a new orec
                ' entry.
                NewBlock()
            Case 1
                ' Toolbar handlers set newLineType and EditMode 11 just before calling, so
                ' this normally switches to line drawing (EditMode 1). Index 2 pairs with line
                ' type 3 and index 3 with type 2.
                If mDraw.EditMode <> BTIS.MetaDraw.EditMode.Line And newLineType = 1 Then
                    mDraw.EditMode = BTIS.MetaDraw.EditMode.Line
                    newLineType = 1
                Else
                    mDraw.EditMode = BTIS.MetaDraw.EditMode.User1  'itemdialog
                End If

            Case 2
                If mDraw.EditMode <> BTIS.MetaDraw.EditMode.Line And newLineType = 3 Then
                    mDraw.EditMode = BTIS.MetaDraw.EditMode.Line
                    newLineType = 3
                Else
                    mDraw.EditMode = BTIS.MetaDraw.EditMode.User1  'itemdialog
                End If
            Case 3
                If mDraw.EditMode <> BTIS.MetaDraw.EditMode.Line And newLineType = 2 Then
                    mDraw.EditMode = BTIS.MetaDraw.EditMode.Line
                    newLineType = 2
                Else
                    mDraw.EditMode = BTIS.MetaDraw.EditMode.User1  'itemdialog
                End If

            Case 4
                'edit chart
                Dim msg As String
                msg = "Do you Wish to Save Your Changes?"
                Dim icon As Object

                ' Cancel changes nothing.
                icon = MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question
                title = "Chart Edit"
                Dim retcod As Integer
                retcod = MsgBox(msg, icon, title)
                '-----------------------------------
                If retcod = MsgBoxResult.Yes Then
                    ' Yes writes the records out through saveDBS and drops back to viewing.
                    ' OrgEditFlag then tells the power chart path in cmdOpMode that the org chart
                    ' changed.
                    Dim ans As String
                    ans = "Yes"
                    'save all changes 
                    saveDBS()
                    setViewMode()
                    If opmode = 1 Then
                        OrgEditFlag = True
                    End If
                    ' Clearing newLineType stops the Change handler from styling or recording
                    ' further drawn lines.
                    newLineType = 0

                End If
                '-----------------------------------
                If retcod = MsgBoxResult.No Then
                    ' No throws away in-memory edits: getDBS reloads the records, the page is
                    ' emptied and drawOchart redraws the saved state. DoEvents lets the wait
                    ' cursor appear before the reload.
                    Dim rtn As Boolean
                    Cursor.Current = Cursors.WaitCursor
                    Application.DoEvents()
                    rtn = getDBS()
                    newLineType = 0
                    mDraw.EditMode = BTIS.MetaDraw.EditMode.None
                    mDraw.PicWidth = 0
                    mDraw.PicHeight = 0
                    mDraw.Clear()

                    'always reset to false since nothing was saved
                    Cursor.Current = Cursors.WaitCursor
                    Application.DoEvents()
                    drawOchart()
                    ' AutoScale is reapplied only at the fitted scale; after a zoom to 1.1 the
                    ' zoom is left alone.
                    If chrtscale = "norm" Then
                        mDraw.AutoScale = 2
                    End If
                    Cursor.Current = Cursors.Default
                    setViewMode()
                End If

            ' Delete works on the selected object's handle; removeObj then checks its handle and
            ' tag and marks the record deleted.
            Case 5
                'delete object 

                If mDraw.ObjSelected = True Then
                    'an object is selected 
                    Dim bretcd As Boolean
                    bretcd = removeObj(CInt(mDraw.Current))
                Else
                    'an object is not selected , can't delete 
                    Dim msg As String
                    msg = "No objects are currently selected"
                    Dim icon As Object
                    icon = MsgBoxStyle.Information
                    title = "Chart Delete Object"
                    Dim retcod As Integer
                    retcod = MsgBox(msg, icon, title)
                End If

        End Select

    End Sub
    ''' <summary>
    ''' Returns the control to viewing. The code parks Current on handles up to 5 (4 before each
    ''' AddObject, 5 for the background), so only a chart object above 5 is deselected. Setting
    ''' ilines to -1 makes the next cmdOpMode index 3 toggle hide influence lines.
    ''' </summary>
    Private Sub setViewMode()

        If mDraw.Current > 5 Then mDraw.ObjSelected = False
        mDraw.GridShow = BTIS.MetaDraw.GridView.None
        mDraw.EditMode = BTIS.MetaDraw.EditMode.None
        viewMode = "normal"
        ilines = -1
        If chrtscale = "norm" Then mDraw.AutoScale = BTIS.MetaDraw.AutoScaleMode.First
    End Sub
    ''' <summary>
    ''' Handles chart operations by index: 0 prepares setup, 1 checks whether the power chart is out
    ''' of date, 2 prints the org chart when opmode is 1, and 3 toggles influence lines between
    ''' shown and hidden.
    ''' </summary>
    Private Sub cmdOpMode(ByVal index As Integer)
        'new Org Block
        Select Case index
            Case 0
                ' setting up chart   
                mDraw.GridShow = -1
                mDrawPC.EditMode = BTIS.MetaDraw.EditMode.User1  'itemdialog
                mDraw.ShowInvisible = True

            Case 1
                ' View Power Chart
                Select Case CInt(opmode)
                    Case 1
                        ' The prompt appears only when the org chart was edited since the flag was
                        ' last cleared and PCMade reports an existing power chart.
                        If OrgEditFlag And PCMade() Then
                            Dim msg As String
                            msg = "Your Power Chart must be updated. To completely re-generate your Power Chart click YES." & vbCrLf
                            msg = msg & "Click NO to use your existing Power Chart."
                            Dim icon As Integer
                            ' Only Cancel exits and leaves OrgEditFlag set; Yes and No both clear
                            ' it.
                            icon = MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2
                            Dim retcod As Integer
                            retcod = MsgBox(msg, icon, title)
                            If retcod = MsgBoxResult.Cancel Then
                                'dont recreate Power Chart,just redraw existing one 
                                Exit Sub

                            Else
                                OrgEditFlag = False
                            End If
                        End If
                        'examine Objrecords to determine shape of drawed chart 
                        Cursor.Current = Cursors.WaitCursor
                End Select

            Case 2
                Select Case CInt(opmode)
                    Case 1
                        printchart("org")
                End Select

            Case 3
                ' ilines and ShowInvisible flip together: 0 becomes -1 with invisible objects
                ' shown, and any other value becomes 0 with them hidden. Influence lines and their
                ' arrowheads are created invisible, so this is what reveals them.
                If ilines = 0 Then
                    ilines = -1
                    mDraw.ShowInvisible = True
                Else
                    ilines = 0
                    mDraw.ShowInvisible = False
                End If

            Case 4

        End Select

    End Sub
    ''' <summary>
    ''' Raises the one-shot objecthit flag that an OnHotSpot handler consumes.
    ''' </summary>
    Private Sub mDraw_HitObject(ByVal x As Short, ByVal Y As Short)
        Dim ocurrent As Integer
        ocurrent = mDraw.Current

        objecthit = True
    End Sub
    Private Sub mDraw_OnHotSpot(ByVal x As Short, ByVal Y As Short, ByRef state As Short)
        'Get org objects that are blocks and show orgblock info contact screen 

        Dim ocurrent As Integer
        ocurrent = mDraw.Current

        ' objecthit is cleared before the record is examined, so one hit opens at most one contact
        ' form.
        If objecthit Then
            objecthit = False

            Dim isblock As Boolean
            isblock = False

            ' ObjTag holds the orec index as text, as set by drawOchart, drawblock or NewLine;
            ' crecIndex takes the block's arecID before the contact form is shown.
            If orec(CInt(mDraw.ObjTag)).objtype = "block" Then

                crecIndex = orec(CInt(mDraw.ObjTag)).arecID
                Dim frmcn As New frmContactNew
                frmcn.MdiParent = SAMmain
                frmcn.Show()
            End If


        End If

    End Sub
    ''' <summary>
    ''' Resets shared state and rebuilds the chart from the database. orec is redimensioned to 301
    ''' entries and crec to 101, which discards earlier records. getDBS then refills them, and
    ''' drawOchart draws whatever was loaded; it runs even when getDBS returns False.
    ''' </summary>
    Public Sub loadaccount()
        'load org chart for active account 
        'activeaccount set in frmcontact
        Cursor.Current = Cursors.WaitCursor
        objecthit = False
        ReDim orec(300)
        ReDim crec(100)
        newLineType = 0
        If Not getDBS() Then  'load DB cols into orec crec and oprc 
        End If
        drawOchart()
        Cursor.Current = Cursors.Default

    End Sub
    ''' <summary>
    ''' Builds arrowhead arms for the influence line that is Current when called. The end point
    ''' (params 1) and start point (params 0) are read, and the line's angle comes from its slope.
    ''' Two 80-unit arms at plus and minus PI_6 are added at the end, and two more at the start when
    ''' sides is 2. Each arm is an invisible line tagged "arrow" whose handle goes into aobjnum1 to
    ''' aobjnum4 of orec(objrec). Current ends on the last arm, so callers set it back to the line.
    ''' </summary>
    Sub arrows(ByRef objrec As Short, ByRef sides As Short)
        Dim i1 As Single
        Dim i2 As Single
        Dim i3 As Single
        Dim i4 As Single
        Dim i5 As Single
        Dim i6 As Single
        Dim i7 As Single
        Dim i8 As Single

        Dim i13(1) As Integer
        Dim mpt(1) As System.Drawing.Point
        Dim idex As Short

        Dim type As Object

        idex = 1
        type = mDraw.ObjType
        Dim al As Short
        al = 80

        mpt(1) = Nothing
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        idex = 1
        mpt = mDraw.ObjGetParams(1, idex)
        Dim x2 As Integer = mpt(0).X 'bottom 
        Dim y2 As Integer = mpt(0).Y 'bottom 
        idex = 1

        mpt = mDraw.ObjGetParams(0, idex)

        Dim x1 As Integer = mpt(0).X 'top righthand corner 
        Dim y1 As Integer = mpt(0).Y '

        Dim sl As Single
        ' Atan only returns angles between -pi/2 and pi/2, so sl flips the arm direction for lines
        ' that run right to left; otherwise the arms would point away from the line.
        If x2 > x1 Then
            sl = 1

        Else
            sl = -1

        End If
        Dim angle As Single
        ' Vertical lines have no slope, so a line going down the page gets 3pi/2 and one going up
        ' gets pi/2; with sl at -1 the arms still fold back along the line. For a line from
        ' (500,100) to (500,900), the end arms reach about (540,831) and (460,831).
        If x1 - x2 = 0 Then
            If y2 > y1 Then
                angle = 3 * Math.PI / 2
            Else
                angle = Math.PI / 2
            End If
        Else
            angle = Math.Atan((y2 - y1) / (x2 - x1))
        End If

        ' The end arms start at the end point and reach back toward the start. A line from (0,0)
        ' to (1000,0) gives angle 0 and sl 1, so the arms run from (1000,0) to about (930,-40) and
        ' (930,40).
        i7 = Int(x2 - (Math.Cos(angle + PI_6) * al * sl))
        i8 = Int(y2 - (Math.Sin(angle + PI_6) * al * sl))
        i5 = Int(x2 - (Math.Cos(angle - PI_6) * al * sl))
        i6 = Int(y2 - (Math.Sin(angle - PI_6) * al * sl))


        b(1) = Str(x2) & Str(y2) & Str(i7) & Str(i8)  'define line def


        b(2) = Str(x2) & Str(y2) & Str(i5) & Str(i6)

        'next arrow 
        i1 = Int(x1 + (Math.Cos(angle + PI_6) * al * sl))
        ' The start arms mirror the end arms with the signs reversed, so they reach from the start
        ' point toward the end.
        i2 = Int(y1 + (Math.Sin(angle + PI_6) * al * sl))
        i3 = Int(x1 + (Math.Cos(angle - PI_6) * al * sl))
        i4 = Int(y1 + (Math.Sin(angle - PI_6) * al * sl))

        b(3) = Str(x1) & Str(y1) & Str(i1) & Str(i2)  'define line def
        b(4) = Str(x1) & Str(y1) & Str(i3) & Str(i4)
        '''''''''''''''''''''''''''''''''''''''''''''''


        mDraw.Current = 4
        ' Current was parked on 4, the first empty object, before AddObject, as drawOchart also
        ' does; the arms take the red, solid, width-1 style set here.
        mDraw.LineStyle = BTIS.MetaDraw.LineStyle.Solid
        mDraw.LineColor = System.Drawing.Color.FromName("red")
        mDraw.LineWidth = 1

        mDraw.AddObject(OBJT_LINE, x2, y2, i7, i8)
        ' Arms are hidden like their line, so ShowInvisible reveals both together; the "arrow" tag
        ' makes the Change handler refuse to select them.
        mDraw.ObjVisible = False
        mDraw.ObjHotSpot = 0
        orec(objrec).aobjnum1 = mDraw.Current
        mDraw.ObjTag = "arrow"

        mDraw.AddObject(OBJT_LINE, x2, y2, i5, i6)
        mDraw.ObjVisible = False
        mDraw.ObjHotSpot = 0
        orec(objrec).aobjnum2 = mDraw.Current
        mDraw.ObjTag = "arrow"

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If sides = 2 Then
            ' aobjnum3 and aobjnum4 are refreshed only with sides 2; with sides 1 they keep
            ' whatever they held.
            mDraw.AddObject(OBJT_LINE, x1, y1, i1, i2)
            orec(objrec).aobjnum3 = mDraw.Current
            mDraw.ObjVisible = False
            mDraw.ObjHotSpot = 0
            mDraw.ObjTag = "arrow"

            mDraw.AddObject(OBJT_LINE, x1, y1, i3, i4)
            orec(objrec).aobjnum4 = mDraw.Current
            mDraw.ObjVisible = False
            mDraw.ObjHotSpot = 0
            mDraw.ObjTag = "arrow"

        End If
        Exit Sub

    End Sub
    ''' <summary>
    ''' Asks for a name and title, then draws a new block at 100,100 and records it. Each early exit
    ''' restores the event mask that drawblock would otherwise restore, because the block toolbar
    ''' narrowed it before the call.
    ''' </summary>
    Sub NewBlock()
        Dim frmnb As frmNewBlock
        frmnb = New frmNewBlock
        Dim retcd As Short
        Dim msg1 As String
        Dim icon As Short
        If frmnb.ShowDialog() = DialogResult.Cancel Then
            mDraw.EventMask = 8 + 16 + 32 + 128 + 256
            Exit Sub
        End If

        lastname = frmnb.lastName
        firstname = frmnb.firstName
        title = frmnb.title
        ' The last name is required; the first name and title may be empty.
        If Len(lastname) = 0 Then
            msg1 = "You Must Enter a Last Name to Add an Org Block."
            icon = MsgBoxStyle.Exclamation
            title = "Org Block Add"
            retcd = MsgBox(msg1, icon, title)
            mDraw.EventMask = 8 + 16 + 32 + 128 + 256
            Exit Sub
        End If
        Dim mobjnum, ochartrec As Short
        ' getobjnum supplies the block ID and getchartobjrec the orec index; a block ID of 0
        ' aborts before anything is drawn.
        mobjnum = getobjnum()
        ochartrec = getchartobjrec()
        If mobjnum = 0 Then
            msg1 = "Too many objects or DB is corrupt.  Can't Add."
            icon = MsgBoxStyle.Critical
            title = "Org Block Add"
            retcd = MsgBox(msg1, icon, title)
            mDraw.EventMask = 8 + 16 + 32 + 128 + 256
            Exit Sub
        End If
        ' styleP and styleS are shared globals cleared before drawing.
        styleP = ""
        styleS = ""
        ' drawblock reads the shared firstname, lastname and title and cuts title to 22
        ' characters, so a 30-character title is stored in orec as its first 22 characters,
        ' trimmed.
        drawblock(ochartrec, 100, 100)


        'fill out record  
        orec(ochartrec).objtype = "block"
        orec(ochartrec).blockID = mobjnum
        ' After drawblock, Current is the grouped block, so its handle is what monumber keeps.
        orec(ochartrec).monumber = mDraw.Current


        orec(ochartrec).accountID = activeAccountID
        ' arecID -1 is what OnHotSpot hands on as crecIndex for this block until the record is
        ' changed elsewhere.
        orec(ochartrec).arecID = -1
        orec(ochartrec).newflag = "9"
        orec(ochartrec).delflag = "0"
        orec(ochartrec).firstname = firstname
        orec(ochartrec).lastname = lastname
        orec(ochartrec).title = title

        ' InOrgblock tests influence-line end points against these stored bounds, and moveblock
        ' compares them with the new position to find how far the block moved.
        Dim br As Rectangle
        br = mDraw.ObjGetBounds()
        Dim t_ys As Short
        Dim l_xs As Short
        Dim r_xf As Short
        Dim b_yf As Short

        t_ys = br.Top
        l_xs = br.Left
        r_xf = br.Right
        b_yf = br.Bottom

        orec(ochartrec).t_ys = t_ys
        orec(ochartrec).l_xs = l_xs
        orec(ochartrec).r_xf = r_xf
        orec(ochartrec).b_yf = b_yf
        ' A new block's startOrgBlk and endOrgBlk are 0, so the link scans in moveblock and
        ' removeObj, which require startOrgBlk above 0, skip it.
        orec(ochartrec).startOrgBlk = 0     'start and end Org blocks for influence lines will be zero 
        orec(ochartrec).endOrgBlk = 0
        orec(ochartrec).ilinetype = 0       'default is no arrows 
        orec(ochartrec).aobjnum1 = 0
        orec(ochartrec).aobjnum2 = 0
        orec(ochartrec).aobjnum3 = 0
        orec(ochartrec).aobjnum4 = 0
    End Sub
    ''' <summary>
    ''' Rebuilds each non-deleted org line, block and influence line in three passes over orec 0 to
    ''' objrecs-1: org lines first, then blocks, then influence lines with their arrowheads, and
    ''' finally the legend. Each new object is tagged with its orec index, and its handle is stored
    ''' in monumber so records point at the objects of this drawing.
    ''' </summary>
    Sub drawOchart()
        Dim c As Short
        Dim ileft As Integer
        Dim itop As Integer
        Dim iright As Integer
        Dim ibottom As Integer


        Dim report As String
        Dim x As Short
        Dim mpt(1) As System.Drawing.Point
        Dim idex(1) As Short


        mDraw.ObjMove(13) 'send all to back
        mDraw.Current = 5 'background object (pic)


        'first draw in Iline.Org Links 
        For c = 0 To objrecs - 1
            ' Records that removeObj marked with delflag "9" are skipped, so they vanish from the
            ' drawing while staying in orec.
            If orec(c).objtype = "oline" And orec(c).delflag <> "9" Then
                ileft = orec(c).l_xs
                itop = orec(c).t_ys
                iright = orec(c).r_xf
                ibottom = orec(c).b_yf
                report = Str(ileft) & Str(itop) & Str(iright) & Str(ibottom)
                mDraw.Current = 4 ' set to first empty object 
                mDraw.LineWidth = 2
                mDraw.LineColor = System.Drawing.Color.FromName("black")
                mDraw.LineStyle = BTIS.MetaDraw.LineStyle.Solid
                ' Org lines are drawn black, solid and width 2, the same style the Change handler
                ' gives a newly drawn org line.
                mDraw.AddObject(OBJT_LINE, ileft, itop, iright, ibottom)
                orec(c).monumber = mDraw.Current
                mDraw.ObjTag = CStr(c)

            End If
        Next

        'Then draw Blocks 
        For c = 0 To objrecs - 1
            If orec(c).objtype = "block" And orec(c).delflag <> "9" Then

                ' drawblock takes the name and title from shared globals, so they are copied from
                ' the record before each call.
                firstname = orec(c).firstname
                lastname = orec(c).lastname
                title = orec(c).title
                ' Blocks are placed at their stored left and top only; their size comes from
                ' drawblock's picture, not from the stored right and bottom.
                drawblock(c, orec(c).l_xs, orec(c).t_ys)

                orec(c).monumber = mDraw.Current
            End If
        Next


        'Then draw in Iline.Org Link Arrowheads
        Dim mobj As Object
        For c = 0 To objrecs - 1

            ' Influence lines are drawn after blocks. Each one is added, its ends are reset to the
            ' stored start and end, it is hidden, and it gets arrowheads with ilinetype as the
            ' side count: 1 for one end, 2 for both.
            If orec(c).objtype = "iline" And orec(c).delflag <> "9" Then
                ileft = orec(c).l_xs
                itop = orec(c).t_ys
                iright = orec(c).r_xf
                ibottom = orec(c).b_yf
                report = Str(ileft) & Str(itop) & Str(iright) & Str(ibottom)
                mDraw.Current = 4 ' set to first empty object 
                mDraw.LineStyle = BTIS.MetaDraw.LineStyle.Solid
                mDraw.LineColor = System.Drawing.Color.FromName("Red")
                mDraw.LineWidth = 1
                mDraw.AddObject(OBJT_LINE, ileft, itop, iright, ibottom)
                orec(c).monumber = mDraw.Current


                ' The end point (params 1) and start point (params 0) are written explicitly, so
                ' arrows, which reads them back, builds arrowheads on exactly the stored
                ' coordinates.
                x = 1
                mpt(0).X = CInt(orec(c).r_xf)
                mpt(0).Y = CInt(orec(c).b_yf)
                mobj = mDraw.ObjSetParams(1, x, mpt)

                x = 1
                mpt(0).X = CInt(orec(c).l_xs)
                mpt(0).Y = CInt(orec(c).t_ys)
                mobj = mDraw.ObjSetParams(0, x, mpt)

                mDraw.ObjTag = CStr(c)
                mDraw.ObjVisible = False
                ' arrows leaves Current on an arm, so the line is made current again for the rest
                ' of the pass.
                arrows(c, orec(c).ilinetype)
                mDraw.Current = orec(c).monumber
            End If
        Next

        ' The legend is added last; it has no tag, so the Change handler will not let it be
        ' selected.
        drwOchLegend()
    End Sub

    ''' <summary>
    ''' Draws one block at blockLeft, blockTop from the block metafile and turns it into one grouped
    ''' object tagged with cobjrec. Between ObjMove calls, two objects have their bounds grown by 10
    ''' on every side and are styled gray with orange lines and then cornsilk with blue. A name text
    ''' is then placed 40 units down and a title text 80 units down, both centered across the
    ''' picture width. Events are masked off during the build, and a fixed mask is restored at the
    ''' end.
    ''' </summary>
    Sub drawblock(ByRef cobjrec As Short, ByRef blockLeft As Integer, ByRef blockTop As Integer)
        'draws the block referenced by cobjrec 
        'left and top are the object records location coordinates 
        Dim bx As Integer
        ' Masking events keeps the Change handler from reacting to the objects created while the
        ' block is put together.
        mDraw.EventMask = BTIS.MetaDraw.EventMasks.None
        Dim blockfile As String = "orgbl4.wmf"
        Dim bfp As String
        bfp = (System.IO.Path.Combine(dataPath, blockfile))
        bfp = (System.IO.Path.Combine(appPath, blockfile))
        ' The metafile is loaded from appPath.
        mDraw.LoadPicture(bfp, BTIS.MetaDraw.PictureSource.Filename, BTIS.MetaDraw.PictureType.MetaFile)
        Dim r1 As New Rectangle
        Dim ol As Short = 0
        Dim bx1, bx2, by1, by2 As Single
        Dim br, ob As Object
        Dim ml As New Rectangle
        Dim x As Integer
        r1 = mDraw.ObjGetBounds() 'get bounds of bitmap

        bx2 = r1.Left  'L
        by1 = r1.Top
        bx1 = r1.Right
        by2 = r1.Bottom

        Dim left, top As Single
        Dim bx11, by11 As Single
        left = blockLeft  'location of where to put block 
        top = blockTop 'location of where to put block 
        ' The right and bottom edges come from the picture's width and height, shifted to the
        ' requested position.
        bx11 = blockLeft + bx1 - bx2  ' right 
        by11 = blockTop + by2 - by1  ' bottom 

        Dim w, H As Integer
        w = Math.Abs(bx11 - left)
        H = Math.Abs(by11 - top)
        ' The rectangle is the picture size plus 10 wide and 120 tall, leaving room for the name
        ' and title. A 1000 by 400 picture placed at 100,100 gives a rectangle at 100,100 of 1010
        ' by 520.
        Dim blank As New System.Drawing.Rectangle(blockLeft, blockTop, w + 10, H + 120)

        mDraw.ObjSetBounds(blank) 'page 
        mDraw.ObjOpened = True
        x = mDraw.ObjCount(OBJT_LINE)


        mDraw.ObjMove(5)
        mDraw.ObjOpened = True
        ' bx keeps the picture width, the width that both text lines are centered across.
        bx = w



        ob = mDraw.ObjType
        mDraw.ObjMove(0)
        mDraw.FillStyle = BTIS.MetaDraw.FillStyle.Solid
        mDraw.FillColor = System.Drawing.Color.Gray
        mDraw.LineColor = System.Drawing.Color.Orange
        Dim newbounds As New Rectangle
        ml = New Rectangle
        ml = mDraw.ObjGetBounds()
        ' The bounds grow by 10 on every side: an object at 100,100 of 500 by 200 becomes 90,90 of
        ' 520 by 220.
        newbounds = New System.Drawing.Rectangle(ml.Left - 10, ml.Top - 10, ml.Width + 20, ml.Height + 20)
        mDraw.ObjSetBounds(newbounds)
        br = mDraw.ObjType
        mDraw.ObjMove(0)
        ob = mDraw.ObjType
        mDraw.FillStyle = BTIS.MetaDraw.FillStyle.Solid
        mDraw.FillColor = System.Drawing.Color.Cornsilk
        mDraw.LineColor = System.Drawing.Color.Blue
        ml = New Rectangle
        ml = mDraw.ObjGetBounds()
        newbounds = New System.Drawing.Rectangle(ml.Left - 10, ml.Top - 10, ml.Width + 20, ml.Height + 20)
        mDraw.ObjSetBounds(newbounds)
        mDraw.ObjMove(0)
        ob = mDraw.ObjType
        ''''''''''''''''''''''''''''''''''''''''''''''''
        mDraw.ObjMove(0)
        ''''''''''''''''''''''''''''''''''''''''''''''''''
        ob = mDraw.ObjType

        mDraw.ObjOpened = True
        ' The name text is the first initial, ". " and the trimmed last name: first name "Jo" with
        ' last name " Doe " gives "J. Doe".
        mDraw.Text = Mid(firstname, 1, 1) & ". " & Trim(lastname)
        ml = New Rectangle
        ml = mDraw.ObjGetBounds()
        ' A zero-sized rectangle fixes only the text position, 40 units below the current top.
        newbounds = New System.Drawing.Rectangle(ml.Left, ml.Top + 40, 0, 0)
        mDraw.ObjSetBounds(newbounds)
        mDraw.TextStyle = BTIS.MetaDraw.TextStyle.Bold Or BTIS.MetaDraw.TextStyle.Italic
        mDraw.FontName = "Arial"
        mDraw.FontSize = 12 'SizeConstants.moMediumFont
        mDraw.TextHAlign = BTIS.MetaDraw.TextHAlign.Center 'HAlignConstants.moHAlignCenter
        mDraw.ForeColor = System.Drawing.Color.Blue

        Dim c1, c2 As Integer
        c1 = mDraw.ObjLeft
        c2 = mDraw.ObjRight - mDraw.ObjLeft
        ' centertext shifts the name text right by half the width left over in bx.
        centertext(c1, c2, bx)
        mDraw.TextStyle = BTIS.MetaDraw.TextStyle.Plain
        ' The shared title is shortened in place, so code that reads title afterwards, such as
        ' NewBlock, sees the shortened text.
        If title.Length > 22 Then
            title = Trim(Strings.Left(title, 22))
        End If

        mDraw.ObjMove(0)
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ob = mDraw.ObjType
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        mDraw.ObjOpened = True
        ml = New Rectangle
        ml = mDraw.ObjGetBounds()
        ' The title text goes 80 units below the current top, under the name line.
        newbounds = New System.Drawing.Rectangle(ml.Left, ml.Top + 80, 0, 0)
        mDraw.ObjSetBounds(newbounds)
        mDraw.ForeColor = System.Drawing.Color.Blue
        mDraw.TextStyle = BTIS.MetaDraw.TextStyle.Bold Or BTIS.MetaDraw.TextStyle.Italic
        mDraw.FontName = "Arial"
        mDraw.FontSize = 11 ' SizeConstants.moMediumFont
        mDraw.TextHAlign = BTIS.MetaDraw.TextHAlign.Center ' HAlignConstants.moHAlignCenter
        mDraw.Text = title
        c1 = mDraw.ObjLeft
        c2 = mDraw.ObjRight - mDraw.ObjLeft
        centertext(c1, c2, bx)
        mDraw.TextStyle = BTIS.MetaDraw.TextStyle.Plain


        mDraw.ObjOpened = False

        mDraw.ObjMove(12) 'group all objects 

        '''''''''''''''''''''''''''''''''''''''''''''
        ob = mDraw.ObjType

        ob = mDraw.Current

        mDraw.ObjStatus = BTIS.MetaDraw.ObjStatus.Selected 'object selected 
        mDraw.ObjStatus = BTIS.MetaDraw.ObjStatus.Current 'object hilited 


        ' Blocks get a nonzero hot spot value, while arrow arms get 0.
        mDraw.ObjHotSpot = 1039
        mDraw.ObjOpened = False
        ' The tag is set on the grouped object, whose handle drawOchart and NewBlock record as
        ' monumber.
        mDraw.ObjTag = CStr(cobjrec)
        mDraw.ObjSelected = False
        mDraw.EventMask = 8 + 16 + 32 + 128 + 256

    End Sub
    ''' <summary>
    ''' Shifts the current text object horizontally by half the unused block width; the vertical
    ''' shift is always 0. Text at least as wide as bwidth is not moved. Otherwise r1 ends as
    ''' (bwidth - rwidth) \ 2, so bwidth 1000 and text width 400 give a shift of 300.
    ''' </summary>
    Private Sub centertext(ByVal rleft As Integer, ByVal rwidth As Integer, ByVal bwidth As Integer)

        Dim r1 As Integer
        Dim r2 As Integer
        Dim r4 As Integer
        Dim ob As Integer

        ob = mDraw.ObjRight - mDraw.ObjLeft


        If ob >= bwidth Then
            r1 = 0
            r2 = 0
        Else
            'center text now
            r4 = (bwidth - rwidth) \ 2
            If r4 > rleft Then ' object in not inside block 
                r1 = r4 - rleft
            Else
                r1 = rleft - r4
            End If

            r2 = 0

            r1 = (bwidth - rwidth) \ 2
        End If
        mDraw.MoveObjects(r1, r2, 4096)

    End Sub
    ''' <summary>
    ''' Called from the Change handler when a move or resize starts. The current object's tag gives
    ''' its orec index, and the record type picks moveblock, moveIline or moveOline. It returns
    ''' True.
    ''' </summary>
    Public Function moveOrgObject(ByVal metaobjectnum As Integer) As Boolean
        'move and save a Ochart object to its new location
        Dim objrec As Short
        Dim otype As String

        Dim idex(1) As Short

        objrec = mDraw.ObjTag
        otype = orec(objrec).objtype

        If otype = "block" Then
            moveblock(objrec, metaobjectnum)
        End If
        If otype = "iline" Then
            moveIline(objrec, metaobjectnum)
        End If

        If otype = "oline" Then
            moveOline(objrec, metaobjectnum)
        End If

        Return True

    End Function
    ''' <summary>
    ''' Saves a moved or resized block's new bounds and drags attached influence lines with it. Each
    ''' record that names this block in startOrgBlk or endOrgBlk, with startOrgBlk above 0, has its
    ''' arrows removed. The linked end is then shifted by the block's offset and written back in
    ''' pixels, and new arrows are drawn. A line that both starts and ends on this block takes the
    ''' start branch only.
    ''' </summary>
    Private Sub moveblock(ByVal objrec As Integer, ByVal metaobjectnum As Integer)
        'this routine performs the actual block object move or resize 
        Dim xdiff As Integer
        Dim ydiff As Integer
        Dim c As Integer
        Dim mpt(1) As System.Drawing.Point
        Dim idex As Short
        Dim env As Object

        Dim i As Integer

        Dim endY, endX, startY, startX As Integer
        endX = 0
        endY = 0
        startX = 0
        startY = 0

        'something is being moved or resized

        'We know what it is , lets see what happened 
        ydiff = mDraw.ObjTop - orec(objrec).t_ys
        xdiff = mDraw.ObjLeft - orec(objrec).l_xs
        ' Stored top and left are overwritten only after both offsets are taken; doing it first
        ' would make both differences 0.
        orec(objrec).t_ys = mDraw.ObjTop
        orec(objrec).l_xs = mDraw.ObjLeft

        orec(objrec).r_xf = mDraw.ObjRight
        orec(objrec).b_yf = mDraw.ObjBottom
        'move associated arrows 

        'get list of blocks connected to this block...then draw iline arrow heads 
        'for block object move
        'Now lets look for lines that need to be updated 
        'arrowgone as we move an object , check if there is iline 
        'redraw new arrown iline attached to object 
        For c = 0 To objrecs - 1
            If (orec(c).startOrgBlk = orec(objrec).blockID) Or (orec(c).endOrgBlk = orec(objrec).blockID) Then
                If orec(c).startOrgBlk > 0 Then
                    ' The line is made current because getpointsmove, ObjSetParams and arrows all
                    ' work on the current object.
                    If orec(c).startOrgBlk = orec(objrec).blockID Then ''''''''''''''''''''''''''''''''  
                        mDraw.Current = orec(c).monumber
                        env = mDraw.ObjType
                        arrowgone(c)
                        env = mDraw.ObjType
                        mDraw.Current = orec(c).monumber

                        'get old values before assigning new values 
                        getpointsmove(endX, endY, startX, startY)


                        ' The line's start point is shifted by the block's offset. A block dragged
                        ' from left 100 to 250 gives xdiff 150, and a line starting at X 180 then
                        ' starts at X 330.
                        orec(c).l_xs = CInt(startX + xdiff)
                        orec(c).t_ys = CInt(startY + ydiff)
                        idex = 1

                        mpt(0).X = CInt(orec(c).l_xs)
                        mpt(0).Y = CInt(orec(c).t_ys)

                        i = mDraw.ObjSetParams(0, idex, mpt, BTIS.MetaDraw.CoordType.Pixels)
                        arrows(c, orec(c).ilinetype)
                        mDraw.Current = orec(c).monumber


                    Else    ''''''''''''''''''''''''
                        mDraw.Current = orec(c).monumber
                        env = mDraw.ObjType
                        arrowgone(c)
                        mDraw.Current = orec(c).monumber
                        getpointsmove(endX, endY, startX, startY)

                        ' The end point is shifted by the block's offset.
                        orec(c).r_xf = CInt(endX + xdiff)
                        orec(c).b_yf = CInt(endY + ydiff)

                        mpt(0).X = CInt(orec(c).r_xf)
                        mpt(0).Y = CInt(orec(c).b_yf)
                        idex = 1
                        i = mDraw.ObjSetParams(1, idex, mpt, BTIS.MetaDraw.CoordType.Pixels)
                        arrows(c, orec(c).ilinetype)
                        mDraw.Current = orec(c).monumber
                    End If 'startorgblock
                    ' Current returns to the moved block after each linked line, so the block is
                    ' current again when the loop ends.
                    mDraw.Current = metaobjectnum
                End If 'if startorg block > 0 "
            End If 'if startorg or endorg block =block id
        Next


    End Sub
    ''' <summary>
    ''' Copies an org line's current start and end points into its record after a move or resize;
    ''' the line must be the current object.
    ''' </summary>
    Private Sub moveOline(ByVal objrec As Short, ByRef metaobjectnum As Integer)
        'this routine performs the actual block object move or resize 
        Dim endX As Integer
        Dim endY As Integer
        Dim startX As Integer
        Dim startY As Integer
        endX = 0
        endY = 0
        startX = 0
        startY = 0

        'object is being moved or resized

        'We know what it is , lets see what happened 
        getpointsmove(endX, endY, startX, startY)

        ' Org lines have no links or arrowheads, so only coordinates are stored.
        orec(objrec).l_xs = startX
        orec(objrec).t_ys = startY
        orec(objrec).r_xf = endX
        orec(objrec).b_yf = endY


    End Sub
    ''' <summary>
    ''' Checks and saves an influence line after a move or resize. Both end points must fall inside
    ''' non-deleted blocks; if not, the line is put back at its stored coordinates and nothing is
    ''' saved. If they do, the blocks it joins are recorded, the ends are swapped back when a move
    ''' reversed their vertical order, the stored coordinates are refreshed and the arrowheads are
    ''' rebuilt.
    ''' </summary>
    Private Sub moveIline(ByVal objrec As Short, ByVal metaobjectnum As Integer)

        Dim m As String
        Dim mpt(1) As System.Drawing.Point
        Dim idex As Short

        Dim x As Integer
        'we know what it is , lets see what happened 

        Dim endX As Integer
        Dim endY As Integer
        Dim startX As Integer
        Dim startY As Integer
        endX = 0
        endY = 0
        startX = 0
        startY = 0
        getpointsmove(endX, endY, startX, startY)

        Dim st As Integer
        Dim fin As Integer
        st = InOrgblock(startX, startY)
        fin = InOrgblock(endX, endY)

        ' InOrgblock returns -1 for a point outside every block, so either end landing on empty
        ' page rejects the change.
        If st < 0 Or fin < 0 Then

            m = "The line you are moving or resizing must start in an Org Block and must end in an Org Block."
            Dim icon As Short
            icon = MsgBoxStyle.Information
            Dim bt As Boolean
            bt = MsgBox(m, icon, title)

            idex = 1
            'reset line to where it was before the move/resize above
            mpt(0).X = orec(objrec).r_xf ' get righ hand corner of line
            mpt(0).Y = orec(objrec).b_yf
            x = mDraw.ObjSetParams(1, idex, mpt, BTIS.MetaDraw.CoordType.Pixels)

            idex = 1

            mpt(0).X = orec(objrec).l_xs
            mpt(0).Y = orec(objrec).t_ys
            x = mDraw.ObjSetParams(0, idex, mpt, BTIS.MetaDraw.CoordType.Pixels)
            Exit Sub

        End If
        'save line org block info 
        orec(objrec).startOrgBlk = st
        orec(objrec).endOrgBlk = fin

        Dim a As Boolean = False

        ' a marks a vertical flip, for example a stored start at y 100 above an end at y 500 that
        ' now reads as start 600 and end 200. In move mode the object's ends are then rewritten
        ' crosswise: the start gets the read end and the end gets the read start, which restores
        ' the earlier top-to-bottom order.
        If (orec(objrec).t_ys < orec(objrec).b_yf) And startY > endY Then
            a = True
        End If
        If (orec(objrec).t_ys > orec(objrec).b_yf) And startY < endY Then
            a = True
        End If

        ' Only moves are corrected; a resize keeps its new direction. The Change handler sets
        ' movemode before calling moveOrgObject.
        If a = True And movemode = "move" Then
            'move 

            idex = 1
            mpt(0).X = startX
            mpt(0).Y = startY
            x = mDraw.ObjSetParams(1, idex, mpt, BTIS.MetaDraw.CoordType.Pixels)

            idex = 1
            mpt(0).X = endX
            mpt(0).Y = endY
            x = mDraw.ObjSetParams(0, idex, mpt, BTIS.MetaDraw.CoordType.Pixels)

        End If

        ' The points are read again so the record gets the coordinates after any swap.
        getpointsmove(endX, endY, startX, startY)

        orec(objrec).l_xs = startX
        orec(objrec).t_ys = startY
        orec(objrec).r_xf = endX
        orec(objrec).b_yf = endY

        mDraw.Current = orec(objrec).monumber
        ' The old arms are removed by handle before new ones are drawn, so arrowheads do not pile
        ' up.
        arrowgone(objrec)
        mDraw.Current = orec(objrec).monumber
        ' ilinetype 1 gets one arrowhead; any other value is drawn with arrowheads at both ends.
        If orec(objrec).ilinetype = 1 Then
            arrows(objrec, 1)
            mDraw.Current = orec(objrec).monumber
        Else ' for double-sided arrows type=2
            arrows(objrec, 2)
            mDraw.Current = orec(objrec).monumber
        End If

    End Sub
    ''' <summary>
    ''' Reads the end point (params index 1) into xf and yf and the start point (index 0) into xs
    ''' and ys. It reads whichever object is Current, so callers put the line there first.
    ''' </summary>
    Private Function getpointsmove(ByRef xf As Integer, ByRef yf As Integer, ByRef xs As Integer, ByRef ys As Integer) As Boolean
        'We know what it is , lets see what happened 
        Dim mpt(1) As System.Drawing.Point
        Dim idex As Short

        mpt(1) = Nothing

        'check if object is a line or is something else 
        Dim otype As Object
        otype = mDraw.ObjType
        If otype <> OBJT_LINE Then
            idex = 1
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''
        idex = 1

        mpt = mDraw.ObjGetParams(1, idex)
        xf = mpt(0).X
        yf = mpt(0).Y
        idex = 1

        mpt = mDraw.ObjGetParams(0, idex)
        xs = mpt(0).X
        ys = mpt(0).Y

    End Function
    ''' <summary>
    ''' Removes the arrowhead arms whose handles orec(i) holds; a handle of 0 or less means no arm.
    ''' The fields are not reset here: arrows overwrites aobjnum1 and aobjnum2 on every call, and
    ''' aobjnum3 and aobjnum4 only for two-sided lines.
    ''' </summary>
    Private Sub arrowgone(ByVal i As Short)

        If orec(i).aobjnum1 > 0 Then
            mDraw.RemoveObject(orec(i).aobjnum1)
        End If
        If orec(i).aobjnum2 > 0 Then
            mDraw.RemoveObject(orec(i).aobjnum2)
        End If
        If orec(i).aobjnum3 > 0 Then
            mDraw.RemoveObject(orec(i).aobjnum3)

        End If
        If orec(i).aobjnum4 > 0 Then
            mDraw.RemoveObject(orec(i).aobjnum4)

        End If
    End Sub
    ''' <summary>
    ''' Records a line the user has just drawn, which is the current object when the Change handler
    ''' calls this. Argument 1 records an org line with no checks. Arguments 2 and 3 record
    ''' influence lines that must start and end inside blocks: 2 gets ilinetype 1 (one arrowhead)
    ''' and 3 gets ilinetype 2 (two arrowheads). An influence line that fails the check is removed
    ''' from the drawing, and no record is filled.
    ''' </summary>
    Sub NewLine(ByRef linetype As Integer)
        'new line

        Dim x As Short
        Dim mpt(1) As System.Drawing.Point
        Dim idex(1) As Short
        Dim ochartrec As Short
        'linetype   1 is line 1-way  2 is 2-way  3 is an org line 
        Dim mobj As Short

        Dim x1, y1, x2, y2 As Integer
        Select Case linetype

            Case 1
                'new org line 
                'means its already been drawn on drawing window
                ochartrec = getchartobjrec()
                ' The tag is set to the record index so the drawn line and its orec entry are
                ' paired.
                mDraw.ObjTag = CStr(ochartrec)
                'fill out record  
                orec(ochartrec).objtype = "oline"
                orec(ochartrec).accountID = activeAccountID
                orec(ochartrec).blockID = 0
                orec(ochartrec).monumber = mDraw.Current
                getpoints(x1, y1, x2, y2)
                orec(ochartrec).l_xs = x1
                orec(ochartrec).t_ys = y1
                orec(ochartrec).r_xf = x2
                orec(ochartrec).b_yf = y2

            Case 2
                ' Influence lines are hidden at once, matching how drawOchart draws them.
                mDraw.ObjVisible = False

                getpoints(x1, y1, x2, y2)


                Dim st As Integer
                Dim fin As Integer

                st = InOrgblock(x1, y1)

                fin = InOrgblock(x2, y2)

                ' x1,y1 is the start from params 0 and x2,y2 the end from params 1; both must lie
                ' inside a block.
                If st < 0 Or fin < 0 Then
                    Dim msg As Object

                    msg = "Influence Lines must begin in one Org Block and end in Another."
                    Dim icon As Object
                    icon = MsgBoxStyle.Information
                    Dim retcd As Short
                    title = "OrgChart New Line"
                    retcd = MsgBox(msg, icon, title)
                    ' The rejected line is deleted so no untagged, unrecorded line stays on the
                    ' page.
                    mDraw.RemoveObject(mDraw.Current)
                    Exit Sub
                End If


                'Get largest objrec number
                ochartrec = getchartobjrec()
                mDraw.ObjTag = CStr(ochartrec)
                orec(ochartrec).objtype = "iline"
                ' newLineType 2 becomes ilinetype 1, the one-arrowhead type that drawOchart and
                ' moveIline use.
                orec(ochartrec).ilinetype = 1
                orec(ochartrec).accountID = activeAccountID
                orec(ochartrec).blockID = 0
                orec(ochartrec).monumber = mDraw.Current
                orec(ochartrec).startOrgBlk = st
                orec(ochartrec).endOrgBlk = fin
                orec(ochartrec).l_xs = x1
                orec(ochartrec).t_ys = y1
                orec(ochartrec).r_xf = x2
                orec(ochartrec).b_yf = y2
                x = 1

                ' Writing the end and start back before arrows mirrors drawOchart's influence-line
                ' pass.
                mpt(0).X = CInt(orec(ochartrec).r_xf)
                mpt(0).Y = CInt(orec(ochartrec).b_yf)
                mobj = mDraw.ObjSetParams(1, x, mpt)

                x = 1

                mpt(0).X = CInt(orec(ochartrec).l_xs)
                mpt(0).Y = CInt(orec(ochartrec).t_ys)
                mobj = mDraw.ObjSetParams(0, x, mpt)

                ' arrows leaves an arm current, so the line is made current again.
                arrows(ochartrec, 1)
                mDraw.Current = orec(ochartrec).monumber
                Exit Sub
            Case 3
                mDraw.ObjVisible = False

                getpoints(x1, y1, x2, y2)


                Dim st As Integer
                Dim fin As Integer

                st = InOrgblock(x1, y1)

                fin = InOrgblock(x2, y2)

                If st < 0 Or fin < 0 Then
                    Dim msg As Object

                    msg = "Influence Lines must begin in one Org Block and end in Another."
                    Dim icon As Object
                    icon = MsgBoxStyle.Information
                    Dim retcd As Short
                    retcd = MsgBox(msg, icon, title)


                    mDraw.RemoveObject(mDraw.Current)
                    Exit Sub
                End If


                'Get largest objrec number
                ochartrec = getchartobjrec()
                mDraw.ObjTag = CStr(ochartrec)
                orec(ochartrec).objtype = "iline"
                ' newLineType 3 becomes ilinetype 2, drawn with arrowheads at both ends.
                orec(ochartrec).ilinetype = 2
                orec(ochartrec).accountID = activeAccountID
                orec(ochartrec).blockID = 0
                orec(ochartrec).monumber = mDraw.Current
                orec(ochartrec).startOrgBlk = st
                orec(ochartrec).endOrgBlk = fin
                orec(ochartrec).l_xs = x1
                orec(ochartrec).t_ys = y1
                orec(ochartrec).r_xf = x2
                orec(ochartrec).b_yf = y2


                x = 1
                mpt(0).X = CInt(orec(ochartrec).r_xf)
                mpt(0).Y = CInt(orec(ochartrec).b_yf)
                mobj = mDraw.ObjSetParams(1, x, mpt)

                x = 1
                mpt(0).X = CInt(orec(ochartrec).l_xs)
                mpt(0).Y = CInt(orec(ochartrec).t_ys)

                mobj = mDraw.ObjSetParams(0, x, mpt)

                arrows(ochartrec, 2)
                mDraw.Current = orec(ochartrec).monumber

            Case 4 ' show lines check box is "check"


        End Select


    End Sub
    ''' <summary>
    ''' Reads the current line's points like getpointsmove but with the start pair first: xs,ys from
    ''' params 0 and xf,yf from params 1.
    ''' </summary>
    Sub getpoints(ByRef xs As Integer, ByRef ys As Integer, ByRef xf As Integer, ByRef yf As Integer)

        Dim idex As Integer
        Dim mpt(1) As System.Drawing.Point

        idex = 1

        mpt = mDraw.ObjGetParams(1, idex)

        xf = mpt(0).X
        yf = mpt(0).Y
        idex = 1

        mpt = mDraw.ObjGetParams(0, idex)

        xs = mpt(0).X
        ys = mpt(0).Y
    End Sub
    ''' <summary>
    ''' Tests a point against the stored bounds of non-deleted blocks and returns the blockID of the
    ''' first block in orec order that contains it, edges included, or -1 if none does. For a block
    ''' stored as left 100, top 100, right 1110 and bottom 620, the point (1110,620) is inside and
    ''' (1111,620) is not. Overlapping blocks resolve to the lower orec index.
    ''' </summary>
    Function InOrgblock(ByRef x As Short, ByRef Y As Short) As Integer
        Dim c
        For c = 0 To objrecs - 1
            If orec(c).objtype = "block" And orec(c).delflag <> "9" Then
                If x >= orec(c).l_xs And Y >= orec(c).t_ys And x <= orec(c).r_xf And Y <= orec(c).b_yf Then
                    Return orec(c).blockID
                End If
            End If
        Next
        Return -1
    End Function


    ''' <summary>
    ''' Centers the current mDrawPC object across rleft to rleft plus rwidth by shifting it
    ''' horizontally. Text at least as wide as rwidth is moved to rleft plus 2. Otherwise every
    ''' branch gives r1 = r4 minus the object's left: rleft 200, rwidth 1000, text width 400 and
    ''' left 250 give r4 500 and a shift of 250.
    ''' </summary>
    Private Sub centertext2(ByVal rleft As Integer, ByVal rwidth As Integer)

        Dim r1 As Integer
        Dim r2 As Integer
        Dim r4 As Integer
        Dim ob As Integer
        Dim pt As Point

        ob = mDrawPC.ObjRight - mDrawPC.ObjLeft
        If ob >= rwidth Then
            r1 = rleft - mDrawPC.ObjLeft + 2
            r2 = 0
        Else
            'center text now
            r4 = rleft + ((rwidth - ob) \ 2)
            If mDrawPC.ObjLeft >= 0 Then

                If r4 > mDrawPC.ObjLeft Then
                    r1 = r4 - mDrawPC.ObjLeft
                Else
                    r1 = r4 - mDrawPC.ObjLeft
                End If
            Else
                r1 = r4 - mDrawPC.ObjLeft
            End If
            r2 = 0
        End If
        pt.X = r1
        pt.Y = r2

        pt = mDrawPC.MoveObjects(r1, r2, 4096)
    End Sub
    ''' <summary>
    ''' Stores the current mDrawPC object's bounds in orec(objrec), then applies the same rectangle
    ''' to the mDrawPC object whose handle is aobjnum1. The bounds are read before Current changes,
    ''' since they belong to the object that was moved.
    ''' </summary>
    Sub movebox(ByVal objrec As Short)
        'been resized or moved
        Dim x1, y1, x2, y2 As Integer
        orec(objrec).t_ys = mDrawPC.ObjTop
        orec(objrec).l_xs = mDrawPC.ObjLeft
        orec(objrec).r_xf = mDrawPC.ObjRight
        orec(objrec).b_yf = mDrawPC.ObjBottom

        Dim br As Rectangle
        x1 = mDrawPC.ObjLeft
        y1 = mDrawPC.ObjTop
        x2 = mDrawPC.ObjRight
        y2 = mDrawPC.ObjBottom

        br = New Rectangle(x1, y1, x2 - x1, y2 - y1)
        mDrawPC.Current = orec(objrec).aobjnum1
        mDrawPC.ObjSetBounds(br)

    End Sub
    ''' <summary>
    ''' Uses the same order as getpointsmove, end first and then start, but it reads from mDraw and
    ''' takes element 0 of each returned point array directly.
    ''' </summary>
    Sub getpointsmovePC(ByRef xf As Integer, ByRef yf As Integer, ByRef xs As Integer, ByRef ys As Integer)
        'We know what it is , lets see what happened 
        Dim pt As System.Drawing.Point
        Dim idex As Integer


        idex = 1
        pt = CType(mDraw.ObjGetParams(1, idex), System.Drawing.Point())(0)

        xf = pt.X
        yf = pt.Y
        idex = 1
        pt = CType(mDraw.ObjGetParams(0, idex), System.Drawing.Point())(0)

        xs = pt.X
        ys = pt.Y

    End Sub
    ''' <summary>
    ''' Adds a one-line legend near the bottom left with the account, author details and date.
    ''' Nothing is drawn when activeAccountID is 0.
    ''' </summary>
    Sub drwOchLegend()

        If activeAccountID = 0 Then
            Exit Sub
        End If

        'draws legend and stamps at lower left corner 
        Dim mstr As String

        mstr = "SSM Organization Chart.    Account:  " & Trim(activeAccountName)
        mstr = mstr & "   Author:   " & Trim(reg.fname) & " " & Trim(reg.lname) & ",   " & Trim(reg.organization)
        mstr = mstr & "  Date:   " & DateString & "         "


        Dim xl, xr, yt, yb As Integer
        xl = 100
        ' The box sits 300 units above the page bottom; with the 6000 height from setDrawPage it
        ' spans y 5700 to 5850 and x 100 to 6100.
        yb = mDraw.PicHeight - 300
        xr = xl + 6000
        yt = yb + 150
        mDraw.Current = 4 ' set to first empty object 
        mDraw.FontSize = 8
        mDraw.FontName = "Arial"
        mDraw.LineColor = System.Drawing.Color.FromName("black")
        ' The legend gets no tag, so removeObj and the Change handler treat it as unidentified.
        mDraw.AddObject(BTIS.MetaDraw.ObjectTypes.Text, xl, yb, xr, yt)
        mDraw.Text = mstr
    End Sub
    ''' <summary>
    ''' Deletes an object and sets its record's delflag to "9" so that drawOchart and InOrgblock
    ''' skip it. Handles of 4 and below, and untagged objects, are refused with a message. Deleting
    ''' a block also marks its first matching crec entry as deleted and removes linked lines through
    ''' recursive calls. Deleting an influence line removes its arrowhead arms and clears its block
    ''' links. Influence-line and org-line deletions return -1.
    ''' </summary>
    Function removeObj(ByVal objhndle As Integer) As Short
        Dim retcd As Short
        Dim rtn As Object
        Dim subret As Object
        Dim c As Object
        Dim msg As String
        Dim icon As Short
        ' This local title shadows the shared global, so these messages leave the global title
        ' unchanged.
        Dim title As String
        'an object is selected 

        If objhndle <= 4 Then
            msg = "Problem with Object Record (" & Str(objhndle) & ").  Can't Delete"
            icon = MsgBoxStyle.Critical
            title = "Delete Chart Object"
            retcd = MsgBox(msg, icon, title)
            rtn = False
            Exit Function
        End If

        mDraw.Current = objhndle
        Dim objtag As String
        objtag = mDraw.ObjTag

        If objtag = "" Then
            ' Object tag is not set. Cant identify. 
            msg = "Please select an object"
            icon = MsgBoxStyle.Exclamation
            title = "Delete Chart Object"
            retcd = MsgBox(msg, icon, title)
            rtn = False
            Exit Function

        End If

        orec(CInt(objtag)).delflag = "9"

        If orec(CInt(objtag)).objtype = "block" Then
            ' Only the first crec entry with this blockID is marked.
            For c = 0 To crecs - 1
                If crec(c).blockID = orec(CInt(objtag)).blockID Then
                    crec(c).delflag = "9"
                    Exit For
                End If
            Next
            'Now lets look for lines that relate to these blocks so we can mark them as deleted 
            For c = 0 To objrecs - 1
                ' The startOrgBlk-above-0 test leaves out records with no start block, such as
                ' blocks. Each matching line is deleted recursively, and Current is put back on
                ' the block because the recursive call moves it.
                If (orec(c).startOrgBlk = orec(CInt(objtag)).blockID Or orec(c).endOrgBlk = orec(CInt(objtag)).blockID) And orec(c).startOrgBlk > 0 Then
                    orec(c).delflag = "9"
                    subret = removeObj(orec(c).monumber)
                    mDraw.Current = objhndle
                    'found attached ORG Line , delete it 
                End If
            Next
            mDraw.RemoveObject(objhndle)
            rtn = True
            Exit Function
        End If
        If orec(CInt(objtag)).objtype = "iline" Then

            Dim i As Integer

            If orec(CInt(objtag)).aobjnum1 > 0 Then
                i = orec(CInt(objtag)).aobjnum1
                mDraw.RemoveObject(i)
                orec(CInt(objtag)).aobjnum1 = 0
            End If
            If orec(CInt(objtag)).aobjnum2 > 0 Then
                i = orec(CInt(objtag)).aobjnum2
                mDraw.RemoveObject(i)
                orec(CInt(objtag)).aobjnum2 = 0
            End If

            If orec(CInt(objtag)).aobjnum3 > 0 Then
                i = orec(CInt(objtag)).aobjnum3
                mDraw.RemoveObject(i)
                orec(CInt(objtag)).aobjnum3 = 0

            End If
            If orec(CInt(objtag)).aobjnum4 > 0 Then
                i = orec(CInt(objtag)).aobjnum4
                mDraw.RemoveObject(i)
                orec(CInt(objtag)).aobjnum4 = 0

            End If
            ' Zeroing the links means a later block deletion or move no longer finds this line.
            orec(CInt(objtag)).startOrgBlk = 0
            orec(CInt(objtag)).endOrgBlk = 0

            mDraw.RemoveObject(objhndle)
            removeObj = -1
        End If


        If orec(CInt(objtag)).objtype = "oline" Then

            mDraw.RemoveObject(objhndle)
            removeObj = -1

        End If

    End Function


    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub mDraw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mDraw.Click
        Dim ocurrent As Integer
        ocurrent = mDraw.Current

    End Sub
    ''' <summary>
    ''' Reacts to mDraw change events. It first shows the current object's type, tag, handle, hot
    ''' spot and offsets in labels. Then, by e.Type, it handles selection (1), styling a line while
    ''' it is drawn (2), recording a created line (11), and the start of a move (3) or resize (4).
    ''' </summary>
    Private Sub mDraw_change(ByVal sender As Object, ByVal e As BTIS.MetaDraw.ChangeEventArgs) Handles mDraw.Change

        Dim test As Object
        Dim checkval As Object
        Dim ThisObj As Integer
        ' If reading ObjSelected throws, Current is parked on background object 5 so the rest of
        ' the handler has an object to read.
        Try
            test = mDraw.ObjSelected
        Catch ex As Exception
            mDraw.Current = 5
        End Try
        lblobjtype.Text = CStr(mDraw.ObjType)
        lblobjtag.Text = mDraw.ObjTag
        lblhandle.Text = CStr(mDraw.Current)
        lblhotspot.Text = CStr(mDraw.ObjHotSpot)
        lblxoffset.Text = CStr(mDraw.PicXOfs)
        lblyoffset.Text = CStr(mDraw.PicYOfs)
        ThisObj = mDraw.Current

        Select Case e.Type
            Case 1
                Dim t As Boolean
                Try
                    t = mDraw.ObjSelected
                Catch ex As Exception
                    mDraw.Current = 5
                End Try
                If mDraw.Current < 1 Then
                    test = mDraw.Current
                End If
                If mDraw.ObjSelected Then
                    ' A selection on a handle below 5 is redirected to the background object.
                    If mDraw.Current < 5 Then
                        mDraw.Current = 5
                    End If
                End If
                If mDraw.Current <> 0 Then
                    lblhandle.Text = CStr(mDraw.Current)
                    lblobjtag.Text = mDraw.ObjTag
                    ' Arrowhead arms cannot be selected on their own.
                    If mDraw.ObjTag = "arrow" Then mDraw.ObjSelected = False
                    ' An object with no tag, such as the legend, has no record to move.
                    If mDraw.ObjTag = "" Then mDraw.ObjSelected = False
                    ' Selecting the background is forced, and the DoEvents calls let pending
                    ' messages run after it.
                    If mDraw.ObjTag = "background" Then
                        mDraw.ObjSelected = True
                        Application.DoEvents()
                        Application.DoEvents()
                        Application.DoEvents()
                    End If
                    checkval = 3

                End If
            Case 2
                If mDraw.Current > 5 Then
                    If mDraw.ObjType = OBJT_LINE Then 'line object
                        ' Styles follow newLineType: 1 is a black org line of width 2, while
                        ' 2 and 3 are red influence lines of width 1.
                        If newLineType = 1 Then
                            mDraw.Action(2)
                            mDraw.LineWidth = 2
                            mDraw.LineColor = System.Drawing.Color.FromName("black")
                            mDraw.LineStyle = BTIS.MetaDraw.LineStyle.Solid
                        End If
                        If newLineType = 2 Then
                            mDraw.LineColor = System.Drawing.Color.FromName("Red")
                            mDraw.LineWidth = 1
                            mDraw.LineStyle = BTIS.MetaDraw.LineStyle.Solid
                        End If
                        If newLineType = 3 Then
                            mDraw.LineColor = System.Drawing.Color.FromName("Red")
                            mDraw.LineWidth = 1
                            mDraw.LineStyle = BTIS.MetaDraw.LineStyle.Solid
                        End If

                    End If
                End If

            Case 11 'object created
                If mDraw.Current > 5 Then 'Not toolbox or grid absent
                    If mDraw.ObjType = OBJT_LINE Then 'line object
                        ' newLineType picks what NewLine makes: 1 org line, 2 one-way, 3
                        ' two-way influence line.
                        mDraw.EditMode = BTIS.MetaDraw.EditMode.User1  'itemdialog
                        If newLineType = 1 Then
                            NewLine(1) 'new line type 1 (Org Line)
                            lblobjtag.Text = mDraw.ObjTag

                        End If

                        If newLineType = 2 Then
                            NewLine(2) 'iline 1-way 
                            lblobjtag.Text = mDraw.ObjTag
                        End If
                        If newLineType = 3 Then
                            NewLine(3)
                            lblobjtag.Text = mDraw.ObjTag

                        End If

                    End If
                End If
                ' After a creation event, the event mask is set to a fixed narrower value.
                mDraw.EventMask = &HD0

            Case 3 'start moving object

                mDraw.ObjMove(10) 'resize move flag 
                ' movemode must be set before moveOrgObject, because moveIline swaps reversed ends
                ' only when it reads "move".
                movemode = "move"
                moveOrgObject(CInt(mDraw.Current))
            Case 4 'start resizing object
                mDraw.ObjMove(10) 'resize flag 
                ' A resize with no current object parks Current on the background and records
                ' nothing.
                If mDraw.Current <> 0 Then
                    movemode = "resize"
                    moveOrgObject(CInt(mDraw.Current))
                Else
                    mDraw.Current = 5
                End If
            Case 7

        End Select
        If mDraw.ObjType = OBJT_LINE Then 'line object
        Else
        End If
        ThisObj = mDraw.Current
    End Sub
    ''' <summary>
    ''' Marks that an object was hit and keeps its handle. The OnHotSpot handler that follows
    ''' consumes objecthit, so only a hot spot reached through a hit opens a contact form.
    ''' </summary>
    Private Sub mDraw_HitObject(ByVal sender As Object, ByVal e As BTIS.MetaDraw.HitObjectEventArgs) Handles mDraw.HitObject

        hitObjHandle = mDraw.Current
        objecthit = True

        Dim ocurrent As Integer
        ocurrent = mDraw.Current
    End Sub
    Private Sub mDraw_OnHotSpot(ByVal sender As Object, ByVal e As BTIS.MetaDraw.HotSpotEventArgs) Handles mDraw.OnHotSpot
        'Get org objects that are blocks and show orgblock info contact screen 


        Dim ocontact As Boolean
        ocontact = False

        If objecthit Then
            objecthit = False

            ' Only a block record with a positive blockID opens a contact form. Its arecID and
            ' orec index go into the shared crecIndex and orecIndex before the form is created.
            If orec(CInt(mDraw.ObjTag)).blockID > 0 And orec(CInt(mDraw.ObjTag)).objtype = "block" Then

                crecIndex = orec(CInt(mDraw.ObjTag)).arecID
                orecIndex = mDraw.ObjTag
                ocontact = True

            End If
            If ocontact = True Then
                Dim frmcn As New frmContactNew
                frmcn.MdiParent = SAMmain
                frmcn.Show()
                frmcn.myParent = Me
            End If

        End If
        Dim x As Integer
        x = mDraw.Current

    End Sub

    ''' <summary>
    ''' Arms the two-way influence-line tool. EditMode is set to User1 first, so cmdNewOrgObj index
    ''' 2 sees a non-Line mode with newLineType 3 and switches to line drawing.
    ''' </summary>
    Private Sub ToolStripILIne2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripILIne2.Click
        mDraw.EditMode = BTIS.MetaDraw.EditMode.User1
        mDraw.EventMask = 16416
        newLineType = 3
        cmdNewOrgObj(2)
    End Sub

    ''' <summary>
    ''' Uses the same pattern for org lines: newLineType 1, then index 1.
    ''' </summary>
    Private Sub ToolStripOrgLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripOrgLine.Click
        mDraw.EditMode = BTIS.MetaDraw.EditMode.User1
        mDraw.EventMask = 16416
        newLineType = 1
        cmdNewOrgObj(1)
    End Sub

    ''' <summary>
    ''' One-way influence lines use newLineType 2 with index 3; the index and the type differ here.
    ''' </summary>
    Private Sub ToolStripIline1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripIline1.Click
        mDraw.EditMode = BTIS.MetaDraw.EditMode.User1
        mDraw.EventMask = 16416
        newLineType = 2
        cmdNewOrgObj(3)
    End Sub

    ''' <summary>
    ''' Deletes whichever object is selected, or reports that none is.
    ''' </summary>
    Private Sub ToolStripDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDelete.Click
        mDraw.EditMode = BTIS.MetaDraw.EditMode.User1  'itemdialog
        cmdNewOrgObj(5)
    End Sub

    ''' <summary>
    ''' The drawing event mask is set before the dialog opens; drawblock, or NewBlock's early exits,
    ''' replace it afterwards.
    ''' </summary>
    Private Sub ToolStripOrgBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripOrgBlock.Click
        mDraw.EditMode = BTIS.MetaDraw.EditMode.User1  'itemdialog
        mDraw.EventMask = BTIS.MetaDraw.EventMasks.Drawing


        cmdNewOrgObj(0)
    End Sub


    ''' <summary>
    ''' Enters edit mode: a 100-unit grid is shown, hidden influence lines are revealed, and the
    ''' edit toolbar replaces the influence-line toolbar. A wider event mask is set, and the power
    ''' chart menu stays disabled until edit mode ends. The 64 bit of EditFlags is cleared and the
    ''' other bits are kept.
    ''' </summary>
    Private Sub ToolStripEditchart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripEditchart.Click

        viewMode = "edit"
        mDraw.ZoomFactor = 0.9
        mDraw.GridHeight = 100
        mDraw.GridWidth = 100
        mDraw.GridStyle = 0
        mDraw.GridColor = System.Drawing.Color.DarkSlateBlue
        mDraw.GridShow = 1
        mDraw.EditMode = BTIS.MetaDraw.EditMode.User1  'itemdialog
        mDraw.ShowInvisible = True
        ToolStripEdit.Visible = True
        ToolStripInfluenceLines.Visible = False
        mDraw.EventMask = 1 + 2 + 16 + 32 + 64 + 128 + 256
        ShowPowerChartToolStripMenuItem.Enabled = False
        mDraw.EditFlags = mDraw.EditFlags And (Not 64)

    End Sub

    ''' <summary>
    ''' Leaves edit mode after asking whether to save. Yes saves through saveDBS and keeps the
    ''' drawing as it is; No reloads the account from the database and drops the edits. After either
    ''' answer, the view state is restored as in setViewMode, and the toolbars and the power chart
    ''' menu are reset.
    ''' </summary>
    Private Sub ToolStripexitedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripexitedit.Click

        Dim msg As String
        Dim retcod As Short
        '------------------------------------------------------------------------------
        msg = "Save Changes?"
        Dim icon As Short
        Dim title As String

        icon = MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question
        title = "Exit Org Chart Edit"
        retcod = MsgBox(msg, icon, title)
        ' Cancel stays in edit mode.
        If retcod = MsgBoxResult.Cancel Then 'Cancel
            Exit Sub
        End If

        If retcod = MsgBoxResult.Yes Then 'YES
            'Fall through code and call re-set Ochart routine below 
            'also save here 
            retcod = saveDBS()
            ' A saveDBS result of 0 is treated as a failed save; the user is told, but edit mode
            ' is still left.
            If retcod = 0 Then
                icon = MsgBoxStyle.Critical
                title = "Error saving data"
                msg = "Error.  Your data was not saved."
                retcod = MsgBox(msg, icon, title)

            End If
        Else

            'if use did not say cancel 
            'reload DB 
            setDrawPage()
            loadaccount()
        End If
        'code from Cancel Click 
        mDraw.ZoomFactor = 0.9
        ShowPowerChartToolStripMenuItem.Enabled = True

        viewMode = "normal"
        If mDraw.Current > 5 Then mDraw.ObjSelected = False
        ToolStripEdit.Visible = False
        ToolStripInfluenceLines.Visible = True
        mDraw.GridShow = BTIS.MetaDraw.GridView.None
        mDraw.EditMode = BTIS.MetaDraw.EditMode.None
        ilines = -1
        mDraw.EventMask = 1 + 2
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        ' Closing from edit mode needs confirmation, because nothing is saved on close.
        If viewMode = "edit" Then
            'ask user if data has been saved 
            Dim msg As String
            Dim retcod As Short
            msg = "You are in Edit Mode.  Your changes will not be saved.  Continue?"
            Dim icon As Short
            Dim title As String
            ' No keeps the form open.
            icon = MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo
            title = "Close org chart window"
            retcod = MsgBox(msg, icon, title)
            If retcod = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        Me.Close()

    End Sub

    ''' <summary>
    ''' chrtscale "norm" lets setViewMode and the discard branch of cmdNewOrgObj reapply
    ''' autoscaling; "zoom" stops them.
    ''' </summary>
    Private Sub ToolStripfit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripfit.Click
        'fit entire chart 
        mDraw.ZoomFactor = 0.9
        chrtscale = "norm"
    End Sub

    ''' <summary>
    ''' Zooms to 1.1 and marks the chart as zoomed, so autoscaling is not reapplied.
    ''' </summary>
    Private Sub ToolStripFull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripFull.Click
        mDraw.ZoomFactor = 1.1
        chrtscale = "zoom"
    End Sub

    Private Sub ToolStripeditfit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripeditfit.Click
        'fit chart edit 
        mDraw.ZoomFactor = 0.9
        chrtscale = "norm"

    End Sub

    Private Sub ToolStripeditfull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripeditfull.Click
        mDraw.ZoomFactor = 1.1
        chrtscale = "zoom"
    End Sub

    Private Sub ToolStripSeparator11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSeparator11.Click

    End Sub

    Private Sub ToolStripSeparator6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' ShowInvisible reveals the hidden influence lines and arrowheads on screen, and the flag
    ''' makes copy and print include them.
    ''' </summary>
    Private Sub ToolStripShowIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripShowIL.Click
        mDraw.ShowInvisible = True
        showLinesFlag = True
    End Sub

    Private Sub ToolStripHideIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripHideIL.Click
        mDraw.ShowInvisible = False
        showLinesFlag = False
    End Sub

    ''' <summary>
    ''' Probes ObjSelected on mouse down; if the current object cannot report it, Current is parked
    ''' on background object 5.
    ''' </summary>
    Private Sub mDraw_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mDraw.MouseDown

        Dim ocurrent As Integer

        ocurrent = mDraw.Current
        Dim macted As Object
        If mDraw.Current >= 5 Then
            macted = mDraw.ObjSelected
        End If
        '-------------------------------------------------------
        Try
            macted = mDraw.ObjSelected
        Catch ex As Exception
            mDraw.Current = 5
        End Try
        '-------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Opens the power chart as an MDI child unless a child whose title contains "Power Chart" is
    ''' already open; in that case that child is focused instead. The new form is centered in the
    ''' MDI parent and offset 25 right and 25 down, so a 1000 by 800 parent and a 600 by 400 form
    ''' give location 225,225.
    ''' </summary>
    Private Sub ShowPowerChartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowPowerChartToolStripMenuItem.Click

        Dim frmpc As New frmPowerChart

        Dim frm1 As Form = MdiParent
        For Each frm2 As Form In frm1.MdiChildren
            If InStr(frm2.Text, "Power Chart") > 0 Then
                'then form is already active and should be brought to front 
                frm2.Focus()
                Exit Sub
            End If
        Next
        frmpc.MdiParent = SAMmain
        frmpc.Show()
        frmpc.Location = New Point((MdiParent.Width / 2 - frmpc.Width / 2) + 25, (MdiParent.Height / 2 - frmpc.Height / 2) + 25)

    End Sub
    Private Sub HidePowerChartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CopyToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToClipboardToolStripMenuItem.Click
        mDraw.Modifications = BTIS.MetaDraw.ModificationFlags.ChangedObjectsOnly
        mDraw.ExportOptions = 0
        ' HideInvisible is used only when influence lines are hidden, matching the Show/Hide choice;
        ' printing uses the same rule.
        If Not showLinesFlag Then
            mDraw.ExportOptions = BTIS.MetaDraw.ExportFlags.HideInvisible
        End If
        mDraw.CopyToClipboard(290, 0)
    End Sub



    ''' <summary>
    ''' Reminds the user to choose landscape, then exports the chart for printing, leaving hidden
    ''' influence lines out unless Show was chosen. Current is set to the background object before
    ''' the export.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        Dim retc As Short
        Dim msg As String
        Dim icon As Short
        Dim title1 As String

        msg = "Set printer page orientation to landscape in the upcoming printer preferences."
        icon = MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Information
        title1 = "Chart Print Information"
        retc = MsgBox(msg, icon, title1)

        mDraw.ExportOptions = 0
        If Not showLinesFlag Then
            mDraw.ExportOptions = BTIS.MetaDraw.ExportFlags.HideInvisible
        End If
        With mDraw
            .Modifications = BTIS.MetaDraw.ModificationFlags.ChangedObjectsOnly
            .ExportLeft = 720
            .ExportTop = 720
            .Current = 5
            .ExportDC(-2)
        End With
    End Sub


    ''' <summary>
    ''' Probes the current object on resize and changes no state.
    ''' </summary>
    Private Sub mDraw_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles mDraw.Resize

        Dim ocurrent As Integer
        Dim test As Long
        Dim macted As Object
        ocurrent = mDraw.Current
        Try
            test = mDraw.Current
        Catch ex As Exception

        End Try

        If mDraw.Current >= 4 Then
            macted = mDraw.ObjSelected
        End If

    End Sub

End Class
