' Builds and updates the chart's node shapes on the mDrawPC MetaDraw canvas, and derives the hub
' and node lists from the connection records. drawnode loads a node picture centred on a point,
' fills in its name and title text, sizes or drops its surround shapes according to the com1–com3
' flags, adds status pictures, and stores the node's bounds in prec. moveNode runs once the
' current object has been repositioned: it applies the offset to the stored bounds and midpoints,
' then rewrites the endpoints of each connection line that touches that block. centertext and
' centertext2 shift the current text object horizontally within a box. makehubnodelist sorts
' connectcount entries into hub and node by their connection count, using orec to find each
' entry's neighbours.
Imports BTIS.MetaDraw

Partial Public Class frmPowerChart
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' cobjrec indexes prec and is written into the finished object's tag; ypos and xpos are the
    ''' pixel centre of the node. Canvas events stay masked until the last step, so intermediate
    ''' selections and moves raise no events.
    ''' </summary>
    Public Sub drawnode(ByRef cobjrec As Integer, ByRef ypos As Integer, ByRef xpos As Integer)

        Dim r, r1, r2 As Drawing.Rectangle
        Dim rect As Drawing.Rectangle

        Dim bw As Short
        Dim cnt As Short
        bw = 400
        cnt = 0

        ' Events are switched off here and restored only at the end of the method. Any early exit
        ' added in between would leave the canvas silent.
        mDrawPC.EventMask = BTIS.MetaDraw.EventMasks.None

        Dim xcell As Short
        Dim ycell As Short
        Dim i2 As Integer
        Dim i3 As Integer
        Dim i4 As Integer
        Dim i5 As Integer
        Dim i6 As Integer
        Dim t1 As Object
        Dim t2 As Object
        Dim t3 As Object
        Dim t4 As Object
        Dim t5 As Object
        Dim t6 As Object
        Dim t7 As Object
        Dim t8 As Object
        Dim t9 As Object
        Dim sname As String
        Dim sname1 As String
        Dim textLeft As Short
        Dim textWidth As Short
        Dim strb As String
        Dim sample As String
        Dim pblnk As Boolean

        Dim r5 As Drawing.Rectangle
        Dim i7 As Integer
        Dim pt As Drawing.Point
        Dim pt1 As Drawing.Point
        With mDrawPC
            .Current = ObjHandle.hPolyLine
            .FontSize = 10
            .FontName = "Arial"
            .LineColor = Drawing.Color.FromName("black")
        End With


        sname = "pc7.wmf"
        sname1 = IO.Path.Combine(dataPath, sname)
        ' The appPath result replaces the dataPath one, so the picture is always loaded from the
        ' application folder.
        sname1 = IO.Path.Combine(appPath, sname)
        mDrawPC.LoadPicture(sname1, PictureSource.Filename, PictureType.MetaFile)
        rect = mDrawPC.ObjGetBounds(CoordType.Pixels)
        i7 = rect.Top
        i2 = rect.Left
        i6 = rect.Right
        i3 = rect.Bottom
        i4 = rect.Height
        i5 = rect.Width
        ' Centres the loaded picture on (xpos, ypos). For a picture 100 wide and 60 tall at xpos
        ' 300, ypos 200: left 250, top 170, right 350, and bottom 230, which is kept in i5.
        i2 = xpos - (i5 \ 2)
        i3 = ypos - (i4 \ 2)
        i6 = i2 + i5
        i5 = i3 + i4
        r5 = New Drawing.Rectangle(i2, i3, i6 - i2, i4)

        mDrawPC.ObjSetBounds(r5, CoordType.Pixels)
        ' These stored bounds are the baseline that moveNode later subtracts from, to work out how
        ' far the node was dragged.
        prec(cobjrec).t_ys = CShort(i3)
        prec(cobjrec).l_xs = CShort(i2)
        prec(cobjrec).r_xf = CShort(i6)
        prec(cobjrec).b_yf = CShort(i5)

        ' A new node record starts with no connection ends, no line type and no attached objects,
        ' and is marked not deleted.
        prec(cobjrec).startOrgBlk = 0
        prec(cobjrec).endOrgBlk = 0
        prec(cobjrec).ilinetype = 0
        prec(cobjrec).aobjnum1 = 0
        prec(cobjrec).aobjnum2 = 0
        prec(cobjrec).aobjnum3 = 0
        prec(cobjrec).aobjnum4 = 0
        prec(cobjrec).delflag = "0"
        mDrawPC.ObjStatus = ObjStatus.Selected
        mDrawPC.ObjStatus = ObjStatus.Current

        t1 = mDrawPC.ObjType
        ' Opening the object lets ObjMove step through the objects inside the loaded picture. Each
        ' ObjMove changes which object the following property calls apply to, so the order of
        ' moves and property sets below must not change.
        mDrawPC.ObjOpened = True    '--open group
        t2 = mDrawPC.ObjType

        mDrawPC.ObjMove(12)             'apc
        t3 = mDrawPC.ObjCount(ObjHandle.hIcon)
        t4 = mDrawPC.ObjCount(ObjHandle.hRectangle)
        t5 = mDrawPC.ObjCount(ObjHandle.hMetafile)
        mDrawPC.ObjMove(5)
        t1 = mDrawPC.ObjType
        mDrawPC.ObjMove(0)
        t2 = mDrawPC.ObjType
        mDrawPC.ObjOpened = True
        mDrawPC.ObjMove(5)           'bpc
        t6 = mDrawPC.ObjType

        ' The bounds of this inner object define the text strips. Both strips are 120 pixels wider
        ' than it; the name strip sits on its top edge and the title strip 130 pixels lower.
        Dim r10 As Drawing.Rectangle = mDrawPC.ObjGetBounds(CoordType.Pixels)
        r1 = New Drawing.Rectangle(r10.Left, r10.Top, r10.Width + 120, 0)
        r2 = New Drawing.Rectangle(r10.Left, r10.Top + 130, r10.Width + 120, 0)

        mDrawPC.ObjMove(0)           'cpc
        t7 = mDrawPC.ObjType

        ' Name text is the first initial plus the trimmed last name, for example "J. Smith".
        mDrawPC.Text = Mid(prec(cobjrec).firstname, 1, 1) & ". " & Trim(prec(cobjrec).lastname)
        mDrawPC.ObjSetBounds(r1, CoordType.Pixels)
        mDrawPC.TextHAlign = TextHAlign.Center
        mDrawPC.TextStyle = TextStyle.Bold
        mDrawPC.FontName = "Arial"
        mDrawPC.FontSize = 8
        textLeft = mDrawPC.ObjLeft
        textWidth = mDrawPC.ObjRight - mDrawPC.ObjLeft
        ' Centring uses the strip width (inner width plus 120), not the text width, so each label
        ' is centred across the widened strip.
        centertext(textLeft, textWidth, (r10.Width + 120))
        mDrawPC.TextStyle = BTIS.MetaDraw.TextStyle.Plain
        mDrawPC.ObjMove(0)           'dpc
        t8 = mDrawPC.ObjType
        mDrawPC.ObjVisible = True

        ' Titles over 22 characters are cut to 22 and trimmed, so a long title cannot spill past
        ' the node.
        title = prec(cobjrec).title
        If title.Length > 22 Then
            title = Trim(Strings.Left(prec(cobjrec).title, 22))
        End If
        mDrawPC.Text = title
        mDrawPC.ObjSetBounds(r2, CoordType.Pixels)
        mDrawPC.TextHAlign = TextHAlign.Center
        mDrawPC.TextStyle = TextStyle.Bold
        mDrawPC.FontName = "Arial"
        mDrawPC.FontSize = 7
        textLeft = mDrawPC.ObjLeft
        textWidth = mDrawPC.ObjRight - mDrawPC.ObjLeft
        centertext(textLeft, textWidth, (r10.Width + 120))
        mDrawPC.TextStyle = BTIS.MetaDraw.TextStyle.Plain
        mDrawPC.ObjMove(12)             'apc
        mDrawPC.ObjOpened = False
        mDrawPC.ObjMove(0)           'closes group, ecpc
        t1 = mDrawPC.ObjType
        mDrawPC.ObjOpened = True
        mDrawPC.ObjMove(5)           'bpc
        mDrawPC.ObjMove(0)           'cpc
        mDrawPC.ObjMove(0)           'cpc
        t2 = mDrawPC.ObjType
        r = mDrawPC.ObjGetBounds(CoordType.Pixels)
        ' Grows this surround shape by 90 pixels on each side, by 160 above and by 30 below. The
        ' two shapes that follow are grown the same way, with the third using slightly smaller
        ' margins.
        r2 = New Drawing.Rectangle(r.Left - 90, r.Top - 80 - 80, r.Width + 180, r.Height + 160 + 30)
        mDrawPC.ObjSetBounds(r2, CoordType.Pixels)
        ' Each surround whose com flag is 0 is selected and counted; the selection marks it for
        ' the RemoveObject call further down.
        If prec(cobjrec).com1 = 0 Then
            mDrawPC.ObjSelected = True
            cnt = cnt + 1
        End If

        mDrawPC.ObjMove(12)    'cpc
        mDrawPC.ObjMove(5)       'bpc
        mDrawPC.ObjMove(0)        'cnp
        t2 = mDrawPC.ObjType
        r = mDrawPC.ObjGetBounds(CoordType.Pixels)
        r2 = New Drawing.Rectangle(r.Left - 90, r.Top - 80 - 80, r.Width + 180, r.Height + 160 + 30)
        mDrawPC.ObjSetBounds(r2, CoordType.Pixels)
        If prec(cobjrec).com2 = 0 Then
            mDrawPC.ObjSelected = True
            cnt = cnt + 1
        End If
        mDrawPC.ObjMove(12)    'cpc
        mDrawPC.ObjMove(5)        'bpc
        t9 = mDrawPC.ObjType
        mDrawPC.LineStyle = BTIS.MetaDraw.LineStyle.Solid
        r = mDrawPC.ObjGetBounds(CoordType.Pixels)
        r2 = New Drawing.Rectangle(r.Left - 85, r.Top - 75 - 80, r.Width + 170, r.Height + 150 + 30)
        mDrawPC.LineColor = Drawing.Color.FromName("green")
        mDrawPC.ObjSetBounds(r2, CoordType.Pixels)

        If prec(cobjrec).com3 = 0 Then
            mDrawPC.ObjSelected = True
            cnt = cnt + 1
        End If

        ' Removal is requested only if at least one of com1, com2 and com3 was 0. With all three
        ' non-zero, every surround stays.
        If cnt > 0 Then
            mDrawPC.RemoveObject(ObjHandle.hRectangle)
        End If

        mDrawPC.ObjMove(12)       'cpc
        t8 = mDrawPC.ObjType
        mDrawPC.ObjOpened = False
        mDrawPC.ObjMove(12)       'cpc
        t1 = mDrawPC.ObjType
        mDrawPC.ObjMove(5)          'bpc
        t1 = mDrawPC.ObjType
        ' dsBU and dsPri are each compared with the same five codes. A match on dsBU only matters
        ' when dsPri also matches, because every picture placement is inside the dsPri test.
        pblnk = False
        sample = prec(cobjrec).dsBU
        strb = prec(cobjrec).dsPri
        If sample = cAV Or sample = cAF Or sample = cPB Or sample = cMN Or sample = cAC Then
            pblnk = True
        End If
        If strb = cAV Or strb = cAF Or strb = cPB Or strb = cMN Or strb = cAC Then
            ' Picture positions are measured from the current object's top-left corner: 60 above
            ' its top and 10 in from its left.
            ycell = mDrawPC.ObjTop - 60
            xcell = mDrawPC.ObjLeft + 10

            mDrawPC.RemoveObject(ObjHandle.hPolyLine)

            ' When dsBU also matches, its small picture is placed first, at an offset from the
            ' corner.
            If pblnk = True Then
                Select Case sample
                    Case cAV
                        mDrawPC.LoadPicture(pctavSmall.Image, PictureSource.Picture, PictureType.Bitmap)
                    Case cAC
                        mDrawPC.LoadPicture(pctacSmall.Image, PictureSource.Picture, PictureType.Bitmap)
                    Case cPB
                        mDrawPC.LoadPicture(pctpbSmall.Image, PictureSource.Picture, PictureType.Bitmap)
                    Case cAF
                        mDrawPC.LoadPicture(pctafSmall.Image, PictureSource.Picture, PictureType.Bitmap)
                    Case cMN
                        mDrawPC.LoadPicture(pctmnSmall.Image, PictureSource.Picture, PictureType.Bitmap)
                End Select
                sname1 = Str(xcell + 52) & Str(ycell + 12) & Str(xcell + 24) & Str(ycell + 32)
                pt1 = New Drawing.Point
                pt1.X = (xcell + 190)
                pt1.Y = (ycell + 20)
                mDrawPC.AddObject(ObjectTypes.Line, pt1)
                mDrawPC.Action(4)
                mDrawPC.Action(4)
                mDrawPC.Action(4)
                t5 = mDrawPC.ObjType
            End If
            Select Case strb
                Case cAV
                    mDrawPC.LoadPicture(pctavBig.Image, PictureSource.Picture, PictureType.Bitmap)
                Case cAC
                    mDrawPC.LoadPicture(pctacBig.Image, PictureSource.Picture, PictureType.Bitmap)
                Case cPB
                    mDrawPC.LoadPicture(pctpbBig.Image, PictureSource.Picture, PictureType.Bitmap)
                Case cAF
                    mDrawPC.LoadPicture(pctafBig.Image, PictureSource.Picture, PictureType.Bitmap)
                Case cMN
                    mDrawPC.LoadPicture(pctmnBig.Image, PictureSource.Picture, PictureType.Bitmap)
            End Select
            ' The large dsPri picture moves 200 pixels left when a small picture is present and 90
            ' otherwise, so the two do not overlap. For example, with ObjLeft 500, xcell becomes
            ' 310 or 420.
            If pblnk = True Then
                xcell = xcell - 200
            Else
                xcell = xcell - 90
            End If
            pt = New Drawing.Point
            pt.X = xcell
            pt.Y = ycell - 80
            mDrawPC.AddObject(ObjectTypes.Line, pt)
            mDrawPC.Action(4)
            mDrawPC.Action(4)
            mDrawPC.Action(4)
            t1 = mDrawPC.ObjType

        End If


        ' The final step closes the group, deselects it and tags it with the record index. Event
        ' mask 499 then turns the canvas events back on.
        mDrawPC.ObjMove(12)         'cpc
        mDrawPC.ObjHotSpot = 0

        mDrawPC.ObjOpened = False
        mDrawPC.ObjSelected = False
        mDrawPC.ObjTag = CStr(cobjrec)
        mDrawPC.EventMask = 499

    End Sub

    ''' <summary>
    ''' Must run while the moved node is the canvas's current object, because its new position is
    ''' read from ObjTop and ObjLeft. metaobjectnum is made current again at the end, since the line
    ''' updates change Current.
    ''' </summary>
    Public Sub moveNode(ByVal objrec As Short, ByVal metaobjectnum As Integer)
        Dim i1 As Integer
        Dim i2 As Integer
        Dim endX As Integer
        Dim endY As Integer
        Dim vpt(1) As Drawing.Point
        Dim i As Integer
        Dim offtop As Integer
        Dim offleft As Integer
        Dim TX As Integer
        Dim TY As Integer
        Dim douqty As Short
        Dim k As Short
        Dim k3 As Short
        Dim j As Short
        Dim l8 As Integer
        Dim l9 As Integer
        Dim l10 As Integer
        Dim l11 As Integer
        Dim lok As Boolean
        Dim curobj As Object
        With mDrawPC



            ' The offset is the new position minus the stored one. A node stored at left 250 and
            ' now at left 280 gives offleft 30, and that 30 also shifts pcmidX.
            offtop = .ObjTop - prec(objrec).t_ys
            offleft = .ObjLeft - prec(objrec).l_xs
            prec(objrec).t_ys = CShort(.ObjTop)
            prec(objrec).l_xs = CShort(.ObjLeft)
            prec(objrec).r_xf = CShort(.ObjRight)
            prec(objrec).b_yf = CShort(.ObjBottom)
            prec(objrec).pcmidX = prec(objrec).pcmidX + offleft
            prec(objrec).pcmidY = prec(objrec).pcmidY + offtop

            ' Only the first orec with the same blockID gets the shifted midpoint; the loop exits
            ' there.
            For k = 0 To objrecs - 1
                If orec(k).blockID = prec(objrec).blockID Then
                    orec(k).pcmidX = orec(k).pcmidX + offleft
                    orec(k).pcmidY = orec(k).pcmidY + offtop
                    Exit For

                End If
            Next
            ' TX and TY, the node's new midpoint, become the attached end of every line touching
            ' this block.
            TX = prec(objrec).pcmidX
            TY = prec(objrec).pcmidY

            douqty = 0
            For k = 0 To precs - 1
                ' Scans prec for connection records, those with startOrgBlk above 0, where this
                ' block is either end. endX and endY take the midpoint of the block at the other
                ' end, found by matching blockID in prec.
                If (prec(k).startOrgBlk = prec(objrec).blockID Or prec(k).endOrgBlk = prec(objrec).blockID) And prec(k).startOrgBlk > 0 Then
                    If prec(k).startOrgBlk = prec(objrec).blockID Then
                        i1 = prec(objrec).blockID
                        For k3 = 0 To precs - 1
                            If prec(k3).blockID = prec(k).endOrgBlk Then
                                i2 = prec(k).endOrgBlk
                                endX = prec(k3).pcmidX
                                endY = prec(k3).pcmidY
                                Exit For
                            End If
                        Next
                    End If


                    If prec(k).endOrgBlk = prec(objrec).blockID Then
                        i2 = prec(objrec).blockID
                        For k3 = 0 To precs - 1
                            If prec(k3).blockID = prec(k).startOrgBlk Then
                                i1 = prec(k).startOrgBlk
                                endX = prec(k3).pcmidX
                                endY = prec(k3).pcmidY
                                Exit For
                            End If
                        Next
                    End If
                    ' Up to three parallel lines between the same pair of blocks are expected in
                    ' consecutive prec entries. douqty counts them by comparing entries k+1 and
                    ' k+2 with the i1–i2 pair.
                    douqty = 1
                    If prec(k + 1).startOrgBlk = i1 And prec(k + 1).endOrgBlk = i2 And prec(k + 1).startOrgBlk > 0 Then
                        douqty = 2
                    End If
                    If prec(k + 2).startOrgBlk = i1 And prec(k + 2).endOrgBlk = i2 And prec(k + 2).startOrgBlk > 0 Then
                        douqty = 3
                    End If
                    ' For the first line only the end at this block is moved; its far end keeps
                    ' its stored coordinates.
                    If douqty > 0 Then
                        If prec(k).startOrgBlk = prec(objrec).blockID Then
                            prec(k).l_xs = CShort(TX)
                            prec(k).t_ys = CShort(TY)
                            arrowgonePC(k)
                        End If
                        If prec(k).endOrgBlk = prec(objrec).blockID Then
                            prec(k).r_xf = CShort(TX)
                            prec(k).b_yf = CShort(TY)
                            arrowgonePC(k)
                        End If
                    End If
                    ' The second and third lines have both ends rewritten, keeping their
                    ' direction: whichever end belongs to this block gets TX,TY and the other end
                    ' gets endX,endY.
                    If douqty > 1 Then
                        If prec(k + 1).startOrgBlk = prec(objrec).blockID Then
                            prec(k + 1).l_xs = CShort(TX)
                            prec(k + 1).t_ys = CShort(TY)
                            prec(k + 1).r_xf = CShort(endX)
                            prec(k + 1).b_yf = CShort(endY)
                            arrowgonePC(k + 1)
                        End If
                        If prec(k + 1).endOrgBlk = prec(objrec).blockID Then
                            prec(k + 1).l_xs = CShort(endX)
                            prec(k + 1).t_ys = CShort(endY)
                            prec(k + 1).r_xf = CShort(TX)
                            prec(k + 1).b_yf = CShort(TY)
                            arrowgonePC(k + 1)
                        End If
                        ' lins records how many parallel lines there are before modPlineplacement
                        ' is called for the last of the group.
                        lins = 2
                        If douqty = 2 Then
                            modPlineplacement(k + 1)
                        End If
                    End If
                    If douqty > 2 Then
                        If prec(k + 2).startOrgBlk = prec(objrec).blockID Then
                            prec(k + 2).l_xs = CShort(TX)
                            prec(k + 2).t_ys = CShort(TY)
                            prec(k + 2).r_xf = CShort(endX)
                            prec(k + 2).b_yf = CShort(endY)
                            arrowgonePC(k + 2)
                        End If
                        If prec(k + 2).endOrgBlk = prec(objrec).blockID Then
                            prec(k + 2).l_xs = CShort(endX)
                            prec(k + 2).t_ys = CShort(endY)
                            prec(k + 2).r_xf = CShort(TX)
                            prec(k + 2).b_yf = CShort(TY)
                            arrowgonePC(k + 2)
                        End If
                        lins = 3
                        modPlineplacement(k + 2)
                    End If

                    ' Writes each line of the group back to its canvas object, identified by
                    ' monumber. Point 0 is taken from l_xs,t_ys and point 1 from r_xf,b_yf, after
                    ' trimPCLine, and then ArrowsPC redraws the arrows for its line type.
                    For j = 0 To douqty - 1
                        .Current = prec(k + j).monumber
                        l8 = prec(k + j).l_xs
                        l11 = prec(k + j).t_ys
                        l9 = prec(k + j).r_xf
                        l10 = prec(k + j).b_yf
                        trimPCLine(l8, l11, l9, l10)
                        i = 1
                        vpt(0).X = l8
                        vpt(0).Y = l11
                        lok = .ObjSetParams(0, i, vpt, BTIS.MetaDraw.CoordType.Pixels)
                        i = 1
                        vpt(0).X = l9
                        vpt(0).Y = l10
                        lok = .ObjSetParams(1, i, vpt, BTIS.MetaDraw.CoordType.Pixels)
                        curobj = .Current
                        ArrowsPC(k + j, prec(k + j).ilinetype)

                    Next
                    ' Skips the parallel lines just handled. With douqty 3 found at k = 4, k
                    ' becomes 6 and the next pass checks 7.
                    k = (k + douqty) - 1
                End If

            Next

            .Current = metaobjectnum

        End With

    End Sub
    ''' <summary>
    ''' The box is taken to start at the text's left edge, so the shift is just half the spare
    ''' width. For example, a bwidth of 220 and a text width of 100 move the object 60 pixels right.
    ''' </summary>
    Private Sub centertext(ByVal rleft As Integer, ByVal rwidth As Integer, ByVal bwidth As Integer)
        Dim xamt As Integer
        Dim yamt As Integer
        Dim dif As Integer
        Dim centerlinesdiff As Integer

        dif = mDrawPC.ObjRight - mDrawPC.ObjLeft
        ' Text at least as wide as the box is not moved.
        If dif >= bwidth Then

            xamt = 0
            yamt = 0


        Else

            centerlinesdiff = (bwidth - rwidth) \ 2

            If centerlinesdiff > rleft Then
                xamt = centerlinesdiff - rleft
            Else
                xamt = rleft - centerlinesdiff
            End If
            yamt = 0
            ' This line overrides the xamt worked out just above, so only half the spare width is
            ' used.
            xamt = (bwidth - rwidth) \ 2

        End If

        mDrawPC.MoveObjects(xamt, yamt, 4096)


    End Sub
    ''' <summary>
    ''' Centres the current object inside the range that starts at rleft and is rwidth wide, using
    ''' its actual ObjLeft rather than assuming it sits at the left edge.
    ''' </summary>
    Private Sub centertext2(ByVal rleft As Integer, ByVal rwidth As Integer)
        Dim difTextWidth As Integer
        Dim xamt As Integer
        Dim yamt As Integer
        Dim centerlinesdiff As Integer
        Dim p As System.Drawing.Point

        difTextWidth = mDrawPC.ObjRight - mDrawPC.ObjLeft

        ' Text too wide for the range is left-aligned 2 pixels inside rleft.
        If difTextWidth >= rwidth Then

            xamt = rleft - mDrawPC.ObjLeft + 2
            yamt = 0


        Else

            ' Target left is rleft plus half the spare width. For rleft 100, rwidth 200 and an
            ' 80-wide object at ObjLeft 50, the target is 160 and the shift is 110. Every branch
            ' below gives this same value.
            centerlinesdiff = rleft + ((rwidth - difTextWidth) \ 2)

            If mDrawPC.ObjLeft >= 0 Then
                If centerlinesdiff > mDrawPC.ObjLeft Then
                    xamt = centerlinesdiff - mDrawPC.ObjLeft
                Else
                    xamt = centerlinesdiff - mDrawPC.ObjLeft
                End If
            Else
                xamt = centerlinesdiff - mDrawPC.ObjLeft
            End If
            yamt = 0

        End If


        p = New Drawing.Point
        p.X = xamt
        p.Y = yamt

        p = mDrawPC.MoveObjects(xamt, yamt, 4096)


    End Sub
    ''' <summary>
    ''' Rebuilds the hubs and nodes counts from connectcount. Entries with more than one connection
    ''' become hubs, those with exactly one become nodes, and those with zero are skipped. The hub
    ''' array is filled from index 1 and is not resized here, while the node array is grown one slot
    ''' at a time.
    ''' </summary>
    Public Sub makehubnodelist()

        Dim i2 As Integer
        Dim cnt As Integer
        Dim i As Integer

        Dim i3 As Integer

        Dim keeponline As Boolean
        Dim i4 As Short
        Dim i5 As Short
        Dim i6 As Integer

        i3 = 0
        hubs = 0
        nodes = 0

        For i = 0 To crecs - 1
            ' Only neighbours that are hubs themselves are listed. For example, block 7 linked to
            ' block 2 (4 connections) and block 9 (1 connection) gets dC(1) = 2, and items = 1.
            If connectcount(i).connections > 1 Then '---this do hubs
                hubs = hubs + 1
                i3 = i3 + 1
                i2 = 0
                hub(i3).hubBlockID = connectcount(i).blockID
                For i6 = 0 To objrecs - 1
                    If connectcount(i).blockID = orec(i6).startOrgBlk Then
                        keeponline = False
                        ' The neighbour's count comes from the first connectcount entry with its
                        ' blockID. A neighbour that has no entry is not listed.
                        For i4 = 0 To crecs - 1
                            If connectcount(i4).blockID = orec(i6).endOrgBlk Then
                                If connectcount(i4).connections > 1 Then
                                    keeponline = True
                                End If
                                Exit For
                            End If
                        Next
                        If keeponline = True Then
                            i2 = i2 + 1
                            hub(i3).dC(i2) = orec(i6).endOrgBlk
                        End If
                    End If
                    If connectcount(i).blockID = orec(i6).endOrgBlk Then
                        keeponline = False
                        For i5 = 0 To crecs - 1
                            If connectcount(i5).blockID = orec(i6).startOrgBlk Then
                                If connectcount(i5).connections > 1 Then
                                    keeponline = True
                                End If
                                Exit For
                            End If
                        Next
                        If keeponline = True Then
                            i2 = i2 + 1
                            hub(i3).dC(i2) = orec(i6).startOrgBlk
                        End If
                    End If
                Next

                hub(i3).items = i2
            End If
            If connectcount(i).connections = 1 Then 'is a node
                nodes = nodes + 1
                cnt = cnt + 1
                ' ReDim Preserve keeps earlier nodes while adding a slot. cnt and nodes start at 0
                ' together, so both index the same new entry.
                ReDim Preserve node(nodes)
                i2 = 0
                node(cnt).dC = connectcount(i).blockID
                node(cnt).hubBlockID = 0
                ' When a single-connection block appears in several orec links, the last matching
                ' link decides hubBlockID. If none match, it stays 0.
                For i6 = 0 To objrecs - 1
                    If connectcount(i).blockID = orec(i6).startOrgBlk Then

                        node(cnt).hubBlockID = orec(i6).endOrgBlk
                    End If
                    If connectcount(i).blockID = orec(i6).endOrgBlk Then

                        node(cnt).hubBlockID = orec(i6).startOrgBlk

                    End If
                Next
            End If

        Next

    End Sub
End Class
