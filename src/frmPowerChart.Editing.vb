Imports BTIS.MetaDraw

Partial Public Class frmPowerChart
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps a line record's Type and arrow settings to a code from 1 to 10. T gives 1 to 3, P gives
    ''' 4 to 6, PP gives 7 to 9 and U gives 10. Within each group, one arrow set with revarrow False
    ''' is the first code, one with revarrow True the second, and two sets the third. For example,
    ''' Type P with arrowsets 2 gives 6. drawPlines styles ilinetype by these same ranges.
    ''' </summary>
    Private Function linetypeset(ByRef Index As Short) As Short
        ' Stays 0 when nothing matches, such as an unknown Type or T with arrowsets 0; drawPlines
        ' draws code 0 as a thin silver line.
        Dim linetypenum As Short
        Select Case lin(Index).Type
            Case "T"
                If lin(Index).arrowsets = 1 And lin(Index).revarrow = False Then
                    linetypenum = 1
                    Exit Select
                ElseIf lin(Index).arrowsets = 1 And lin(Index).revarrow = True Then
                    linetypenum = 2
                    Exit Select
                ElseIf lin(Index).arrowsets = 2 Then
                    linetypenum = 3
                    Exit Select
                End If
            Case "P"
                If lin(Index).arrowsets = 1 And lin(Index).revarrow = False Then
                    linetypenum = 4
                    Exit Select
                ElseIf lin(Index).arrowsets = 1 And lin(Index).revarrow = True Then
                    linetypenum = 5
                    Exit Select
                ElseIf lin(Index).arrowsets = 2 Then
                    linetypenum = 6
                    Exit Select
                End If
            Case "PP"
                If lin(Index).arrowsets = 1 And lin(Index).revarrow = False Then
                    linetypenum = 7
                    Exit Select
                ElseIf lin(Index).arrowsets = 1 And lin(Index).revarrow = True Then
                    linetypenum = 8
                    Exit Select
                ElseIf lin(Index).arrowsets = 2 Then
                    linetypenum = 9
                    Exit Select
                End If
            Case "U"
                linetypenum = 10
        End Select
        linetypeset = linetypenum
    End Function
    ''' <summary>
    ''' Draws the lins connector lines whose prec records end at pCrec, each as a MetaDraw polyline
    ''' styled by its ilinetype code. Each line is then tagged with its record index and given its
    ''' arrows through ArrowsPC.
    ''' </summary>
    Private Sub drawPlines()
        Dim lineCoords As String
        Dim pparam As Object
        Dim x, y, w, h As Integer
        Dim chsize As Integer
        Dim preckey As Object
        Dim pkey As Short
        Dim p As Object
        Dim ltype As Short
        Dim lpoint(1) As Short
        Dim parray(1) As Point
        ' Two or three lines are first spread into parallel copies; a single line keeps its
        ' coordinates.
        If lins = 2 Or lins = 3 Then
            modPlineplacement(pCrec)
        End If
        ' For lins of 1, 2 or 3, preckey is pCrec minus lins, so preckey + pkey walks the last
        ' lins records up to pCrec. For example, pCrec 10 and lins 3 read records 8, 9 and 10, the
        ' same ones modPlineplacement moved.
        preckey = pCrec - 1
        If lins = 2 Then
            preckey = pCrec - 2
        End If
        If lins = 3 Then
            preckey = pCrec - 3
        End If
        chsize = radius * 2
        For pkey = 1 To lins
            x = prec(preckey + pkey).l_xs
            y = prec(preckey + pkey).t_ys
            w = prec(preckey + pkey).r_xf
            h = prec(preckey + pkey).b_yf
            trimPCLine(x, y, w, h)
            lineCoords = Str(x) & Str(y) & Str(w) & Str(h)
            mDrawPC.Current = 4
            ltype = prec(preckey + pkey).ilinetype
            ' Width 2 is the default for codes 1 to 9, and codes 0 and 10 narrow it to 1. Code 0
            ' sets no LineStyle, and codes outside 0 to 10 set neither style nor colour, so these
            ' keep what the previous line or call left.
            mDrawPC.LineWidth = 2
            Select Case ltype
                Case 0
                    mDrawPC.LineColor = System.Drawing.Color.FromName("silver")
                    mDrawPC.LineWidth = 1
                Case 1 To 3
                    mDrawPC.LineStyle = BTIS.MetaDraw.LineStyle.Solid
                    mDrawPC.LineColor = System.Drawing.Color.FromName("darkgray")
                Case 4 To 6
                    mDrawPC.LineStyle = BTIS.MetaDraw.LineStyle.Dot
                    mDrawPC.LineColor = System.Drawing.Color.FromName("darkgray")
                Case 7 To 9
                    mDrawPC.LineStyle = BTIS.MetaDraw.LineStyle.Dash
                    mDrawPC.LineColor = System.Drawing.Color.FromName("darkgray")
                Case 10
                    mDrawPC.LineStyle = BTIS.MetaDraw.LineStyle.Dot
                    mDrawPC.LineColor = System.Drawing.Color.FromName("silver")
                    mDrawPC.LineWidth = 1
            End Select
            mDrawPC.AddObject(ObjectTypes.ObjPline, x, y, w, h)
            ' The new object's handle is kept in the record and used at the end of the pass to
            ' make the line current again, whatever ArrowsPC left current.
            prec(preckey + pkey).monumber = mDrawPC.Current
            p = 1
            ' The end point (w, h) is set as point index 1, then the start (x, y) as index 0, each
            ' as a single Point in pixels, so both points match the coordinates given to
            ' AddObject.
            parray(0).X = w
            parray(0).Y = h
            pparam = mDrawPC.ObjSetParams(1, p, parray, BTIS.MetaDraw.CoordType.Pixels)
            p = 1
            parray(0).X = x
            parray(0).Y = y
            pparam = mDrawPC.ObjSetParams(0, p, parray, BTIS.MetaDraw.CoordType.Pixels)
            ' The tag is the prec index, which MovePCObject reads back through ObjTag to find the
            ' record when the object is moved.
            mDrawPC.ObjTag = preckey + pkey
            mDrawPC.ObjVisible = True
            ArrowsPC(preckey + pkey, prec(preckey + pkey).ilinetype)
            mDrawPC.Current = prec(preckey + pkey).monumber
        Next pkey
    End Sub
    ''' <summary>
    ''' Rewrites the last lins records ending at p as parallel copies of the first one's line. The
    ''' offsets are 0 and 70 for two lines, and 0, 90 and -45 for three. angleadj is pi/2 minus the
    ''' line's angle, so subtracting cos and adding sin shifts the points perpendicular to the line.
    ''' For example, a line from (0, 0) to (1000, 0) drawn as two lines puts the second copy at y
    ''' 70.
    ''' </summary>
    Private Sub modPlineplacement(ByRef p As Short)
        Dim parallelspace As Integer
        Dim startx, starty, endx, endy As Short
        Dim angleadj As Single
        Dim parallelvect As Single
        Dim reverse As Short
        parallelspace = 70
        If lins = 3 Then
            parallelspace = 90
        End If
        For index As Short = 1 To lins
            ' Every pass reads the first record, which pass 1 rewrites with offset 0, so all
            ' copies start from the unshifted line.
            startx = prec(p - lins + 1).l_xs
            starty = prec(p - lins + 1).t_ys
            endx = prec(p - lins + 1).r_xf
            endy = prec(p - lins + 1).b_yf
            reverse = 1
            ' Atan gives the same angle for a line and its reverse, so reverse flips the shift
            ' when endx is smaller than startx. This keeps the shift on one side of the line's
            ' direction; vertical lines also get -1.
            If endx > startx Then reverse = 1 Else reverse = -1
            ' A vertical line skips Atan, which would divide by zero. With angleadj 0 the shift is
            ' horizontal, and with reverse -1 the copies move right by parallelvect.
            If endx <> startx Then
                angleadj = 1.570795 - Math.Atan((endy - starty) / (endx - startx))
            Else
                angleadj = 0
            End If
            If index = 1 Then parallelvect = 0
            If index = 2 Then parallelvect = (parallelspace) \ 1
            If index = 3 Then parallelvect = ((-1 * parallelspace) \ 2)
            prec(p - lins + index).l_xs = startx - (parallelvect * Math.Cos(angleadj) * reverse)
            prec(p - lins + index).t_ys = starty + (parallelvect * Math.Sin(angleadj) * reverse)
            prec(p - lins + index).r_xf = endx - (parallelvect * Math.Cos(angleadj) * reverse)
            prec(p - lins + index).b_yf = endy + (parallelvect * Math.Sin(angleadj) * reverse)
        Next index
    End Sub
    ''' <summary>
    ''' Dispatches MetaDraw change notifications by e.Type. Type 1 sets which edits the current
    ''' object allows, types 2 and 11 style and record a rectangle drawn while recttype is lorec,
    ''' and types 3 and 4 pass moves and resizes on. Other types, including 7, do nothing.
    ''' </summary>
    Private Sub mDrawPC_Change(ByVal sender As Object, ByVal e As BTIS.MetaDraw.ChangeEventArgs) Handles mDrawPC.Change
        Dim currec As Object
        Dim newcurrec As Object
        Dim selectflg As Boolean
        ' If reading ObjSelected throws, Current falls back to 5 and the handler carries on.
        Try
            currec = mDrawPC.ObjSelected
        Catch
            mDrawPC.Current = 5
        End Try
        Select Case e.Type
            Case 1
                Try
                    selectflg = mDrawPC.ObjSelected
                Catch
                    mDrawPC.Current = 5
                End Try
                If mDrawPC.Current < 1 Then
                    currec = mDrawPC.Current
                End If
                If mDrawPC.ObjSelected Then
                    If mDrawPC.Current < 5 Then
                        mDrawPC.Current = 5
                    End If
                End If
                mDrawPC.Current = 2
                mDrawPC.ObjMove(10)
                If mDrawPC.Current <> 0 Then
                    If mDrawPC.ObjTag = "background" Then
                        mDrawPC.ObjSelected = False
                    End If
                    ' An untagged object, such as a legend shape, has no record to move.
                    If mDrawPC.ObjTag = "" Then mDrawPC.ObjSelected = False
                    ' Lines and unlisted types get EditParams only; rectangles get flag bits 1, 8,
                    ' 16 and 32, and groups the same bits without 32.
                    Select Case mDrawPC.ObjType
                        Case OBJT_LINE
                            mDrawPC.EditFlags = (EditFlags.EditParams)
                        Case BTIS.MetaDraw.ObjectTypes.ObjRect
                            mDrawPC.EditFlags = (1 Or 8 Or 16 Or 32)
                        Case BTIS.MetaDraw.ObjectTypes.Group
                            mDrawPC.EditFlags = (1 Or 8 Or 16)
                        Case Else
                            mDrawPC.EditFlags = EditFlags.EditParams
                    End Select
                End If
            Case 2
                If mDrawPC.Current > 5 Then
                    ' Only while cmdNewPCObj(0) has set recttype to lorec does a rectangle get the
                    ' location-box look: dashed, black, transparent and width 1, set on Current 4.
                    If mDrawPC.ObjType = ObjectTypes.ObjRect And recttype = "lorec" Then
                        currec = mDrawPC.Current
                        With mDrawPC
                            .Current = 4
                            .FillStyle = BTIS.MetaDraw.FillStyle.Transparent
                            .LineStyle = BTIS.MetaDraw.LineStyle.Dash
                            .LineWidth = 1
                            .LineColor = System.Drawing.Color.FromName("black")
                            .BackStyle = BTIS.MetaDraw.BackStyle.Transparent
                        End With
                    End If
                End If
            ' Finishes a location box. newLocRec runs with the new rectangle current, recttype is
            ' cleared so later rectangles are not treated as boxes, and Current is restored to the
            ' rectangle.
            Case 11
                If mDrawPC.Current > 5 Then
                    If mDrawPC.ObjType = ObjectTypes.ObjRect And recttype = "lorec" Then
                        newcurrec = mDrawPC.Current
                        newLocRec()
                        recttype = ""
                        mDrawPC.Current = newcurrec
                    End If
                End If
                ' Whatever the rectangle test found, rectangle drawing ends here, and EditMode and
                ' EventMask return to the values ToolStripEditPC sets on entering edit mode.
                mDrawPC.EditMode = BTIS.MetaDraw.EditMode.User1
                mDrawPC.EventMask = 499
            Case 3
                mDrawPC.ObjMove(10)
                ' Rectangles go to resizePCobject without setting movemode, while other objects
                ' are moved through MovePCObject. Under type 4, rectangles get movemode resize
                ' first and other objects only get ObjMove(10).
                If mDrawPC.ObjType = ObjectTypes.ObjRect Then
                    resizePCobject()
                Else
                    movemode = "move"
                    MovePCObject(mDrawPC.Current)
                End If
            Case 4
                If mDrawPC.ObjType = ObjectTypes.ObjRect Then
                    movemode = "resize"
                    resizePCobject()
                Else
                    mDrawPC.ObjMove(10)
                End If
            Case 7
        End Select
    End Sub
    ''' <summary>
    ''' Index 0 asks frmLocAdd for a new location and, unless cancelflag is True afterwards,
    ''' switches mDrawPC to rectangle drawing with recttype lorec for mDrawPC_Change to pick up.
    ''' Index 1 deletes the selected object through removeObj, or warns when nothing is selected or
    ''' reading the selection throws. Other indexes do nothing.
    ''' </summary>
    Private Sub cmdNewPCObj(ByVal index As Integer)
        Dim msg As String
        Dim response As Object
        Dim style As Integer
        Dim selflag As Boolean
        Select Case index
            Case 0
                frmLocAdd.DefInstance.ShowDialog()
                If cancelflag = True Then Exit Sub
                mDrawPC.EditMode = BTIS.MetaDraw.EditMode.Rectangle
                recttype = "lorec"
            Case 1
                Try
                    selflag = mDrawPC.ObjSelected
                Catch
                    selflag = False
                End Try
                If selflag = False Then
                    msg = "No objects are currently selected"
                    style = MsgBoxStyle.Exclamation
                    title = "Delete Chart Object"
                    response = MsgBox(msg, style, title)
                    Exit Sub
                End If
                If removeObj(mDrawPC.Current) = 0 Then Exit Sub
        End Select
    End Sub
    ''' <summary>
    ''' Copies HubChart into PageChart so that small charts start away from the edges. Along the
    ''' first index, a count of 1 starts at 4, 2 or 3 at 3, 4 to 6 at 2 and more at 1. Along the
    ''' second index, 1 starts at 3, 2 or 3 at 2 and more at 1. PageMap passes nextbest as r,
    ''' besthub as c and its transpose flag as tflag.
    ''' </summary>
    Public Sub TransferMap(ByRef r As Short, ByRef c As Short, ByRef tflag As Boolean)
        Dim pgrowctr As Object
        Dim pgcolctr As Object
        Dim rowctr As Object
        Dim colctr As Object
        Dim hcrowctr As Object
        Dim hccolctr As Object
        ' With tflag False there are c runs, HubChart(colctr, 1 to colitems(colctr)); each run
        ' fills along the second index, and the next run steps along the first. For example, c 2
        ' with colitems 1 and 3 gives PageChart(3,3), then (4,2), (4,3) and (4,4).
        If tflag = False Then
            Select Case (c - 1)
                Case 0
                    pgrowctr = 4
                Case 1
                    pgrowctr = 3
                Case 2
                    pgrowctr = 3
                Case 3
                    pgrowctr = 2
                Case 4
                    pgrowctr = 2
                Case 5
                    pgrowctr = 2
                Case Else
                    pgrowctr = 1
            End Select
            For colctr = 1 To c
                Select Case (colitems(colctr) - 1)
                    Case 0
                        pgcolctr = 3
                    Case 1
                        pgcolctr = 2
                    Case 2
                        pgcolctr = 2
                    Case Else
                        pgcolctr = 1
                End Select
                For hccolctr = 1 To colitems(colctr)
                    PageChart(pgrowctr, pgcolctr) = HubChart(colctr, hccolctr)
                    pgcolctr = pgcolctr + 1
                Next hccolctr
                pgrowctr = pgrowctr + 1
            Next colctr
            Exit Sub
        Else
            ' With tflag True there are r runs, HubChart(1 to rowitems(rowctr), rowctr); each run
            ' fills along the first index, starting from a point set by its length, and the next
            ' run steps along the second.
            Select Case (r - 1)
                Case 0
                    pgcolctr = 3
                Case 1
                    pgcolctr = 2
                Case 2
                    pgcolctr = 2
                Case Else
                    pgcolctr = 1
            End Select
            For rowctr = 1 To r
                Select Case (rowitems(rowctr) - 1)
                    Case 0
                        pgrowctr = 4
                    Case 1
                        pgrowctr = 3
                    Case 2
                        pgrowctr = 3
                    Case 3
                        pgrowctr = 2
                    Case 4
                        pgrowctr = 2
                    Case 5
                        pgrowctr = 2
                    Case Else
                        pgrowctr = 1
                End Select
                For hcrowctr = 1 To rowitems(rowctr)
                    PageChart(pgrowctr, pgcolctr) = HubChart(hcrowctr, rowctr)
                    pgrowctr = pgrowctr + 1
                Next hcrowctr
                pgcolctr = pgcolctr + 1
            Next rowctr
        End If
    End Sub
    ''' <summary>
    ''' Stores the moved box's edges in orec(objrec). It then moves the object whose handle is in
    ''' aobjnum1 so its top-left sits 50 pixels right of and 40 pixels below the box's top-left,
    ''' keeping that object's size.
    ''' </summary>
    Public Sub moveLocBox(ByVal objrec As Integer)
        Dim template As System.Drawing.Rectangle
        Dim pptop, ppleft, ppright, ppbot As Integer
        orec(objrec).t_ys = mDrawPC.ObjTop 'y
        orec(objrec).l_xs = mDrawPC.ObjLeft 'x
        orec(objrec).r_xf = mDrawPC.ObjRight 'wx
        orec(objrec).b_yf = mDrawPC.ObjBottom 'wy
        ' The edges are read before Current changes, because afterwards the Obj properties,
        ' including ObjGetBounds, describe the aobjnum1 object.
        pptop = mDrawPC.ObjTop
        ppleft = mDrawPC.ObjLeft
        ppright = mDrawPC.ObjRight
        ppbot = mDrawPC.ObjBottom
        mDrawPC.Current = orec(objrec).aobjnum1
        template = New Rectangle(ppleft + 50, pptop + 40, mDrawPC.ObjGetBounds.Width, mDrawPC.ObjGetBounds.Height)
        mDrawPC.ObjSetBounds(template, BTIS.MetaDraw.CoordType.Pixels)
    End Sub
    ''' <summary>
    ''' Builds connectcount with one entry per crec record and counts the orec links that start or
    ''' end at each block. Each connected block then gets a grid position through calcPagePoz,
    ''' filling five rows per column, so the sixth block placed starts column 2 at row 1.
    ''' </summary>
    Public Sub nodecheck()
        Dim contctr As Short
        Dim pcounter As Integer
        Dim rowctr As Short
        Dim colctr As Short
        Dim obrec As Integer
        Dim ycoord, xcoord As Short
        ReDim connectcount(crecs - 1)
        For contctr = 0 To crecs - 1
            connectcount(contctr).blockID = crec(contctr).blockID
            connectcount(contctr).arecnum = crec(contctr).arecID
            connectcount(contctr).connections = 0
            connectcount(contctr).lastname = crec(contctr).lastname
            connectcount(contctr).posx = 0
            connectcount(contctr).posy = 0
            For pcounter = 0 To objrecs - 1
                ' A record whose own blockID is this block is not counted, even when it starts or
                ' ends here.
                If ((orec(pcounter).blockID <> connectcount(contctr).blockID) And _
                    ((connectcount(contctr).blockID = orec(pcounter).startOrgBlk) Or (connectcount(contctr).blockID = orec(pcounter).endOrgBlk))) _
                    Then connectcount(contctr).connections += 1

            Next pcounter
        Next contctr
        colctr = 1
        rowctr = 1
        For contctr = 0 To crecs - 1
            If connectcount(contctr).connections > 0 Then
                ' Only the first orec of the block with pcmidX or pcmidY at 0 is placed; records
                ' with both set are passed over and the scan continues.
                For obrec = 0 To objrecs - 1
                    If connectcount(contctr).blockID = orec(obrec).blockID Then
                        If orec(obrec).pcmidX = 0 Or orec(obrec).pcmidY = 0 Then
                            calcPagePoz(colctr, rowctr, ycoord, xcoord)
                            rowctr += 1
                            If rowctr > 5 Then
                                colctr += 1
                                rowctr = 1
                            End If
                            orec(obrec).pcmidX = xcoord
                            orec(obrec).pcmidY = ycoord
                            Exit For
                        End If
                    End If
                Next obrec
            End If
        Next contctr
    End Sub
    ''' <summary>
    ''' Column centres are 1400 apart starting at 700, and rows step down by 1100 from 5100 at row 1
    ''' to 700 at row 5. For example, column 2, row 3 gives hpos 2100 and vpos 2900.
    ''' </summary>
    Public Sub calcPagePoz(ByRef col As Short, ByRef row As Short, ByRef vpos As Short, ByRef hpos As Short)
        hpos = (col * 1400) - 700
        vpos = 6200 - (row * 1100)
    End Sub
    Private Sub EditToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' EventMask 16416 is set before cmdNewPCObj(0), which may switch to rectangle drawing. If the
    ''' dialog is cancelled, EditMode stays User1 with this mask, and the width-2 style below is
    ''' still applied. For lorec rectangles, case 2 of mDrawPC_Change later sets width 1.
    ''' </summary>
    Private Sub ToolStripEditAddLocBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripEditAddLocBox.Click
        mDrawPC.EditMode = EditMode.User1
        mDrawPC.EventMask = 16416
        cmdNewPCObj(0)
        With mDrawPC
            .Current = 4
            .FillStyle = BTIS.MetaDraw.FillStyle.Transparent
            .LineStyle = BTIS.MetaDraw.LineStyle.Dash
            .LineWidth = 2
            .LineColor = System.Drawing.Color.FromName("black")
            .BackStyle = BTIS.MetaDraw.BackStyle.Transparent
        End With
    End Sub

    Private Sub ToolStripEditDelLocBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripEditDelLocBox.Click
        cmdNewPCObj(1)
    End Sub

    ''' <summary>
    ''' Enters edit mode. viewMode edit is what CloseToolStripMenuItem checks before warning, a 100
    ''' by 100 grid is shown, and the edit toolbar replaces the main one. EventMask 499 is also what
    ''' mDrawPC_Change restores after a location box.
    ''' </summary>
    Private Sub ToolStripEditPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripEditPC.Click
        viewMode = "edit"
        mDrawPC.ZoomFactor = 0.9
        mDrawPC.GridHeight = 100
        mDrawPC.GridWidth = 100
        mDrawPC.GridStyle = 0
        mDrawPC.GridColor = Color.DarkSlateBlue
        mDrawPC.GridShow = 1
        mDrawPC.EditMode = EditMode.User1
        mDrawPC.ShowInvisible = True
        ToolStripEditMode.Visible = True
        ToolStripMain.Visible = False
        mDrawPC.EventMask = 499
    End Sub

    ''' <summary>
    ''' Cancel keeps edit mode. Yes saves through saveDBS, where 0 brings up an error, but edit mode
    ''' still ends. No reloads through getDBS and redraws with prepPowerChart and
    ''' drawExistingPchart, dropping unsaved edits. Zoom, grid, events and toolbars then return to
    ''' the normal view.
    ''' </summary>
    Private Sub ToolStripEditExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripEditExit.Click
        Dim msg, ttl As String
        Dim response As Short
        Dim style As Short
        msg = "Save Changes?"
        style = MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel
        ttl = "Exit Powerchart Edit"
        response = MsgBox(msg, style, ttl)
        If response = MsgBoxResult.Cancel Then
            Exit Sub
        Else
            mDrawPC.EditMode = EditMode.None
            If response = MsgBoxResult.Yes Then
                response = saveDBS()
                If response = 0 Then
                    style = MsgBoxStyle.Critical
                    ttl = "Error saving data"
                    msg = "Error.  Your data was not saved."
                    response = MsgBox(msg, style, ttl)
                End If
            Else : response = getDBS()
                prepPowerChart()
                drawExistingPchart()
            End If
            mDrawPC.ZoomFactor = 0.9
            viewMode = "normal"
            If mDrawPC.Current > 5 Then mDrawPC.ObjSelected = False
            mDrawPC.GridShow = BTIS.MetaDraw.GridView.None
            mDrawPC.EditMode = EditMode.None
            mDrawPC.EventMask = BTIS.MetaDraw.EventMasks.None
            ToolStripEditMode.Visible = False
            ToolStripMain.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' 0.9 is also the scale set on entering and leaving edit mode; chrtscale records which of the
    ''' two scales is in use.
    ''' </summary>
    Private Sub ToolStripPCFitWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPCFitWindow.Click
        mDrawPC.ZoomFactor = 0.9
        chrtscale = "norm"
    End Sub

    Private Sub ToolStripPCFullSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPCFullSize.Click
        mDrawPC.ZoomFactor = 1.1
        chrtscale = "zoom"
    End Sub

    ''' <summary>
    ''' No is the default button, and newpc rebuilds the layout only when prepPowerChart returns
    ''' True.
    ''' </summary>
    Private Sub ToolStripMainOptimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMainOptimize.Click
        Dim msg, ttl As String
        Dim response As Integer
        Dim style As Integer
        msg = "This will re-arrange the positions of your contacts.  Continue?"
        style = MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2
        ttl = "Optimize Powerchart"
        response = MsgBox(msg, style, ttl)
        If response = MsgBoxResult.No Then
            Exit Sub
        Else
            If prepPowerChart() = True Then
                newpc()
            End If
        End If
    End Sub

    Private Sub CopyToClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToClipboardToolStripMenuItem.Click
        mDrawPC.Modifications = (ModificationFlags.ChangedObjectsOnly)
        mDrawPC.CopyToClipboard(ClipboardFormat.ClipMetadraw, 0)
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        Dim msg, ttl As String
        Dim response, style As Short
        msg = "Set printer page orientation to landscape in the upcoming printer preferences."
        style = MsgBoxStyle.Information Or MsgBoxStyle.OkOnly Or MsgBoxStyle.DefaultButton2
        ttl = "Chart Print Information"
        response = MsgBox(msg, style, ttl)
        With mDrawPC
            .Modifications = ModificationFlags.ChangedObjectsOnly
            .ExportOptions = ExportFlags.ExportSetClipRegion
            .ExportLeft = 720
            .ExportTop = 720
            .Current = 5
            .ExportDC(-2)
        End With
    End Sub

    ''' <summary>
    ''' Its only lasting effect is setting Current to 5 when reading ObjSelected throws, as the
    ''' change handler does.
    ''' </summary>
    Private Sub mDrawPC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mDrawPC.MouseDown
        Dim ocurrent As Integer
        Dim selectflg As Object
        Dim currec As Object
        ocurrent = mDrawPC.Current
        If mDrawPC.Current >= 5 Then selectflg = mDrawPC.ObjSelected
        Try
            currec = mDrawPC.ObjSelected
        Catch
            mDrawPC.Current = 5
        End Try
    End Sub

    ''' <summary>
    ''' Outside edit mode the window closes at once. In edit mode the user must confirm, with No as
    ''' the default, and closing then leaves edits unsaved.
    ''' </summary>
    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Dim message As String
        Dim style As Short
        Dim title As String
        Dim response As Short
        If viewMode = "edit" Then
            message = ("You are in Edit Mode.  Your changes will not be saved.  Continue?")
            style = MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo
            title = "Close org chart window"
            response = MsgBox(message, style, title)
            If response = MsgBoxResult.No Then Exit Sub
        End If
        Me.Close()
    End Sub
End Class
