' Rebuilds a saved power chart on the mDrawPC canvas from the shared orec records, and keeps
' location rectangles in step with the canvas. drawExistingPchart empties the prec drawing list
' and makes a node record, drawn by drawnode, for each live block. It then makes one to three prec
' line records for each live iline, drawn by drawPlines between the nodes it joins, then draws the
' dashed location rectangles with their labels and calls drwPchLegend. newLocRec records a
' rectangle just drawn on the canvas as a new orec entry, and resizePCobject copies moved bounds
' back to that entry. Both link canvas objects to orec entries through ObjTag and keep each label
' 50 right and 40 down from its rectangle's top-left corner.
Partial Public Class frmPowerChart
    Inherits System.Windows.Forms.Form
    '
    '
    Sub drawExistingPchart()
        ' Needs orec, crec and objrecs already loaded; prec and its counters are rebuilt from
        ' scratch each call. Node records fill prec first so that the iline pass can find their
        ' midpoints by blockID.
        Dim lx, ty As Integer
        Dim boxBottom As Short
        Dim boxRight As Object
        Dim i As Short
        Dim j, boxLeft, boxTop As Object
        Dim pnts() As Short
        ReDim pnts(1)
        '
        mDrawPC.Current = 5
        ' prec gets objrecs + 101 slots; a single iline record can take up to three of them in the
        ' second pass.
        ReDim prec(objrecs + 100)
        ' pCrec is the next free prec slot and precs the count of filled slots; the two are
        ' advanced together throughout.
        pCrec = 0
        precs = 0
        mDrawPC.EditMode = BTIS.MetaDraw.EditMode.None
        mDrawPC.GridShow = BTIS.MetaDraw.GridView.None
        '
        Call nodecheck()
        '
        ' draw node objects
        For i = 0 To objrecs - 1
            ' A delflag of "9" makes a record skipped here and in both later passes.
            If orec(i).objtype = "block" And orec(i).delflag <> "9" Then
                lx = orec(i).pcmidX
                ty = orec(i).pcmidY
                ' A block whose midpoint is zero or negative on either axis gets no node and no
                ' prec slot, so a line ending at it finds no match below.
                If lx > 0 And ty > 0 Then
                    '
                    For j = 0 To crecs - 1
                        If crec(j).blockID = orec(i).blockID Then
                            '
                            lastname = Trim(crec(j).lastname)
                            firstname = Trim(crec(j).firstname)
                            title = Trim(crec(j).title)
                            styleP = Trim(crec(j).dSPri)
                            styleS = Trim(crec(j).dSBU)
                            ' get first letter of primary style
                            orec(i).dsPtype = " "
                            orec(i).dsStype = " "
                            If styleP = cAC Or styleP = cAV Then orec(i).dsPtype = "T"
                            If styleP = cMN Or styleP = cAF Then orec(i).dsPtype = "P"
                            If styleP = cPB Then orec(i).dsPtype = "PP"
                            If styleS = cAC Or styleS = cAV Then orec(i).dsStype = "T"
                            If styleS = cMN Or styleS = cAF Then orec(i).dsStype = "P"
                            If styleS = cPB Then orec(i).dsStype = "PP"
                            comm1 = crec(j).com1
                            comm2 = crec(j).com2
                            comm3 = crec(j).com3
                            Exit For
                        End If
                    Next
                    '
                    prec(pCrec).objtype = "node"
                    prec(pCrec).lastname = lastname
                    prec(pCrec).firstname = firstname
                    prec(pCrec).title = title
                    prec(pCrec).dsPri = styleP
                    prec(pCrec).dsBU = styleS
                    prec(pCrec).com1 = comm1
                    prec(pCrec).com2 = comm2
                    prec(pCrec).com3 = comm3
                    ' drawnode takes the y midpoint before the x. Block, types and midpoint are
                    ' stored after the call, and monumber takes whatever Current drawnode leaves.
                    Call drawnode(pCrec, ty, lx)
                    prec(pCrec).objtype = "node"
                    prec(pCrec).blockID = orec(i).blockID
                    prec(pCrec).dsPtype = orec(i).dsPtype
                    prec(pCrec).dsStype = orec(i).dsStype
                    prec(pCrec).monumber = mDrawPC.Current
                    prec(pCrec).pcmidX = orec(i).pcmidX
                    prec(pCrec).pcmidY = orec(i).pcmidY
                    pCrec = pCrec + 1
                    precs = pCrec
                End If
            End If
        Next
        '
        ' draw iline
        For i = 0 To objrecs - 1
            ' A line's ends come from the node midpoints, so it runs from centre to centre. If
            ' either block has no node record, that end's coordinates are not set here.
            If orec(i).objtype = "iline" And orec(i).delflag <> "9" Then
                For j = 0 To precs - 1
                    If prec(j).blockID = orec(i).startOrgBlk Then
                        startdsP = prec(j).dsPtype
                        startdsS = prec(j).dsStype
                        prec(pCrec).l_xs = prec(j).pcmidX
                        prec(pCrec).t_ys = prec(j).pcmidY
                        Exit For
                    End If
                Next
                For j = 0 To precs - 1
                    If prec(j).blockID = orec(i).endOrgBlk Then
                        enddsP = prec(j).dsPtype
                        enddsS = prec(j).dsStype
                        prec(pCrec).r_xf = prec(j).pcmidX
                        prec(pCrec).b_yf = prec(j).pcmidY
                        Exit For
                    End If
                Next
                prec(pCrec).ilinetype = orec(i).ilinetype
                prec(pCrec).startOrgBlk = orec(i).startOrgBlk
                prec(pCrec).endOrgBlk = orec(i).endOrgBlk
                ' lineanalyze runs after startdsP, startdsS, enddsP and enddsS are taken from the
                ' two end nodes, and fills lins and linetypeset. The first slot takes
                ' linetypeset(1); when lins is 2 or 3, each extra slot copies the one before and
                ' takes the next linetypeset entry.
                Call lineanalyze(orec(i).ilinetype)
                prec(pCrec).ilinetype = linetypeset(1)
                If lins = 2 Then
                    pCrec = pCrec + 1
                    precs = pCrec
                    prec(pCrec).l_xs = prec(pCrec - 1).l_xs
                    prec(pCrec).t_ys = prec(pCrec - 1).t_ys
                    prec(pCrec).r_xf = prec(pCrec - 1).r_xf
                    prec(pCrec).b_yf = prec(pCrec - 1).b_yf
                    prec(pCrec).ilinetype = prec(pCrec - 1).ilinetype
                    prec(pCrec).startOrgBlk = prec(pCrec - 1).startOrgBlk
                    prec(pCrec).endOrgBlk = prec(pCrec - 1).endOrgBlk
                    prec(pCrec).ilinetype = linetypeset(2)
                End If
                If lins = 3 Then
                    pCrec = pCrec + 1
                    precs = pCrec
                    prec(pCrec).l_xs = prec(pCrec - 1).l_xs
                    prec(pCrec).t_ys = prec(pCrec - 1).t_ys
                    prec(pCrec).r_xf = prec(pCrec - 1).r_xf
                    prec(pCrec).b_yf = prec(pCrec - 1).b_yf
                    prec(pCrec).ilinetype = prec(pCrec - 1).ilinetype
                    prec(pCrec).startOrgBlk = prec(pCrec - 1).startOrgBlk
                    prec(pCrec).endOrgBlk = prec(pCrec - 1).endOrgBlk
                    prec(pCrec).ilinetype = linetypeset(2)
                    pCrec = pCrec + 1
                    precs = pCrec
                    prec(pCrec).l_xs = prec(pCrec - 1).l_xs
                    prec(pCrec).t_ys = prec(pCrec - 1).t_ys
                    prec(pCrec).r_xf = prec(pCrec - 1).r_xf
                    prec(pCrec).b_yf = prec(pCrec - 1).b_yf
                    prec(pCrec).ilinetype = prec(pCrec - 1).ilinetype
                    prec(pCrec).startOrgBlk = prec(pCrec - 1).startOrgBlk
                    prec(pCrec).endOrgBlk = prec(pCrec - 1).endOrgBlk
                    prec(pCrec).ilinetype = linetypeset(3)
                End If
                ' drawPlines runs once per iline after all its slots are filled, and the increment
                ' after it moves past the last slot used. Example: with pCrec at 10 and lins 3,
                ' slots 10, 11 and 12 get linetypeset(1) to (3) and pCrec ends at 13.
                Call drawPlines()
                '
                pCrec = pCrec + 1
                precs = pCrec
            End If
        Next
        ' draw lorec
        For i = 0 To objrecs - 1
            ' newLocRec marks its records with newflag "9", so rectangles added that way are not
            ' drawn by this pass.
            If orec(i).objtype = "lorec" And orec(i).delflag <> "9" And orec(i).newflag <> "9" Then
                mDrawPC.Current = 4
                mDrawPC.FillStyle = BTIS.MetaDraw.FillStyle.Transparent
                mDrawPC.LineStyle = BTIS.MetaDraw.LineStyle.Dash
                mDrawPC.LineWidth = 2
                mDrawPC.LineColor = Color.Black
                mDrawPC.BackStyle = BTIS.MetaDraw.BackStyle.Transparent
                boxLeft = orec(i).l_xs
                boxTop = orec(i).t_ys
                boxRight = orec(i).r_xf
                boxBottom = orec(i).b_yf
                ' ObjTag links the rectangle back to orec index i, which resizePCobject reads when
                ' it is moved. monumber and aobjnum1 store Current read just after each AddObject,
                ' for the rectangle and for its label.
                Call mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.Rectangle, boxLeft, boxTop, boxRight, boxBottom)
                mDrawPC.ObjTag = i
                orec(i).monumber = mDrawPC.Current
                '
                mDrawPC.Current = 4
                mDrawPC.FontSize = 9
                mDrawPC.FontName = "Arial"
                mDrawPC.LineColor = Color.Black
                Call mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.Text, boxLeft + 50, boxTop + 40, boxLeft + 50, boxTop + 40)
                mDrawPC.Text = orec(i).label
                orec(i).aobjnum1 = mDrawPC.Current
            End If
        Next i
        '
        Call drwPchLegend()
    End Sub
    ''' <summary>
    ''' Must be called while the rectangle just drawn is the current canvas object, since its bounds
    ''' and Current are read here, and with label holding the text to show. getchartobjrec supplies
    ''' the orec index, and ObjTag is set before Current moves to the new label, so the tag stays on
    ''' the rectangle.
    ''' </summary>
    Sub newLocRec()
        Dim lr, tr, rr, br As Integer
        Dim j As Short
        Dim pnts() As Short
        ReDim pnts(1)
        '
        j = getchartobjrec()
        mDrawPC.ObjTag = j
        '
        orec(j).objtype = "lorec"
        orec(j).accountID = activeAccountID
        orec(j).blockID = 0 ' (block ID number)
        orec(j).monumber = mDrawPC.Current
        lr = mDrawPC.ObjLeft
        tr = mDrawPC.ObjTop
        rr = mDrawPC.ObjRight
        br = mDrawPC.ObjBottom
        orec(j).l_xs = mDrawPC.ObjLeft
        orec(j).t_ys = mDrawPC.ObjTop
        orec(j).r_xf = mDrawPC.ObjRight
        orec(j).b_yf = mDrawPC.ObjBottom
        orec(j).label = label
        ' drawExistingPchart skips records with newflag "9", so a redraw does not draw this
        ' rectangle or its label.
        orec(j).newflag = "9"
        '
        mDrawPC.Current = 4
        mDrawPC.FontSize = 9
        mDrawPC.FontName = "Arial"
        mDrawPC.LineColor = Color.Black
        Call mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.Text, lr + 50, tr + 40, lr + 50, tr + 40)
        mDrawPC.Text = label
        orec(j).aobjnum1 = mDrawPC.Current
    End Sub
    '
    Sub resizePCobject()
        ' The orec index comes from the current object's ObjTag, so this must run while the moved
        ' rectangle is current. Only "lorec" entries are handled; any other objtype leaves orec
        ' and the canvas unchanged.
        Dim rect As Rectangle
        Dim br, lr, rr, tr As Short
        Dim wr, hr As Integer
        Dim j As Object
        '
        j = mDrawPC.ObjTag
        Select Case Trim(orec(j).objtype)
            Case "lorec"
                orec(j).t_ys = mDrawPC.ObjTop
                orec(j).l_xs = mDrawPC.ObjLeft
                orec(j).r_xf = mDrawPC.ObjRight
                orec(j).b_yf = mDrawPC.ObjBottom
                tr = mDrawPC.ObjTop
                lr = mDrawPC.ObjLeft
                rr = mDrawPC.ObjRight
                br = mDrawPC.ObjBottom
                ' The label keeps its width and height and moves with the rectangle, 50/40 in from
                ' its top-left corner as when it was placed. Current is left on the label.
                mDrawPC.Current = orec(j).aobjnum1
                ' Width and height are read from the label, since Current now points at it.
                ' Example: a rectangle moved to left 1000, top 2000 with a 400 by 150 label gives
                ' label bounds 1050, 2040, 400, 150.
                With Me.mDrawPC.ObjGetBounds
                    wr = .Width
                    hr = .Height
                    rect = New Rectangle(lr + 50, tr + 40, wr, hr)
                End With
                Me.mDrawPC.ObjSetBounds(rect)
        End Select
    End Sub
    '
    Sub drwPchLegend()
        ' Does nothing when no account is active. Every position is an offset from PicWidth or
        ' PicHeight, so the title sits near the bottom-left and the legend near the bottom-right
        ' for any picture size.
        Dim lot, llo, spc As Integer
        Dim tli, st4n As String
        Dim y1, y2, lopx As Integer
        Dim sx1, sy1 As Short
        Dim lx1, ly1, lx2, ly2, tx As Integer
        '
        If activeAccountID = 0 Then Exit Sub
        '
        With mDrawPC
            .Current = 4
            .FontSize = 10
            .FontName = "Arial"
            .TextHAlign = BTIS.MetaDraw.TextHAlign.Left
            .TextVAlign = BTIS.MetaDraw.TextVAlign.Top
            .LineColor = Color.IndianRed
            .TextColor = Color.FromName("black")
            .BackStyle = BTIS.MetaDraw.BackStyle.Transparent
            .FillStyle = BTIS.MetaDraw.FillStyle.Transparent
        End With
        '
        tli = "SSM Power Chart.    Account:  " & Trim(accountsX(accountsIndex).accountName)
        tli = tli & "   Author:  " & Trim(reg.fname) & " " & Trim(reg.lname) & ",   " & Trim(reg.organization)
        tli = tli & "  Date:   " & DateString
        sx1 = 100
        sy1 = mDrawPC.PicHeight - 300
        Call mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.Text, sx1, sy1, sx1, sy1)
        mDrawPC.Text = tli
        '
        ' legend
        lx1 = mDrawPC.PicWidth - 1600
        tx = mDrawPC.PicWidth - 1300
        ly1 = mDrawPC.PicHeight - 1600
        spc = 160
        lot = 250
        llo = spc \ 2
        '
        With mDrawPC
            .Current = 4
            .FontSize = 9
            .LineColor = Color.FromName("black")
        End With
        y1 = ly1
        y2 = y1 + llo
        lx2 = lx1 + lot
        ' The heading starts 300 left of the row texts, on the legend's top row.
        Call mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.Text, tx - 300, y1, tx, y1)
        mDrawPC.Text = " Influences:"
        With mDrawPC
            .Current = 4
            .LineStyle = BTIS.MetaDraw.LineStyle.Solid
            .LineWidth = 2
            .LineColor = Color.FromName("darkgray")
        End With
        ' All three sample lines are dark gray: Technical solid width 2, Political dotted width 3,
        ' Personal Power dashed width 2.
        y1 = ly1 + (1 * spc)
        y2 = y1 + llo
        lx2 = lx1 + lot
        Call mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.Line, lx1, y2, lx2, y2)
        Call mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.Text, tx, y1, tx, y1)
        mDrawPC.Text = " Technical"
        With mDrawPC
            .Current = 4
            .LineStyle = BTIS.MetaDraw.LineStyle.Dot
            .LineWidth = 3
            .LineColor = Color.FromName("darkgray")
        End With
        st4n = Str(sx1 - 50) & Str(sy1 + 20) & Str(sx1 + 30) & Str(sy1 + 20)
        lx2 = lx1 + lot
        y1 = ly1 + (2 * spc)
        y2 = y1 + llo
        Call mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.Line, lx1, y2, lx2, y2)
        '
        mDrawPC.Current = 4
        mDrawPC.LineColor = Color.FromName("black")
        st4n = Str(sx1 + 45) & Str(sy1 + 5) & Str(sx1 + 100) & Str(sy1 + 55)
        Call mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.Text, tx, y1, tx, y1)
        mDrawPC.Text = " Political"
        sy1 = sy1 + 40
        With mDrawPC
            .Current = 4
            .LineStyle = BTIS.MetaDraw.LineStyle.Dash
            .LineWidth = 2
            .LineColor = Color.FromName("darkgray")
        End With
        lx2 = lx1 + lot
        y1 = ly1 + (3 * spc)
        y2 = y1 + llo
        Call mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.Line, lx1, y2, lx2, y2)
        mDrawPC.Current = 4
        mDrawPC.LineColor = Color.FromName("black")
        st4n = Str(sx1 + 45) & Str(sy1 + 5) & Str(sx1 + 100) & Str(sy1 + 55)
        Call mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.Text, tx, y1, tx, y1)
        mDrawPC.Text = " Personal Power"
        '
        ' Comments
        lopx = 1
        y1 = ly1 + (5 * spc) + ((lopx - 1) * spc)
        y2 = y1 - llo
        ly2 = y1 + 200
        If Len(Trim(accountsX(accountsIndex).com1)) > 0 Then
            With mDrawPC
                .Current = 4
                .FillStyle = BTIS.MetaDraw.FillStyle.Transparent
                .LineStyle = BTIS.MetaDraw.LineStyle.Solid
                .LineWidth = 1
                .LineColor = Color.FromName("red")
            End With
            ' Each marker is 200 high and spans lx1 to lx2, so its width of 250 comes from the lx2
            ' set for the Personal Power row.
            Call mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.RoundRect, lx1, y1, lx2, ly2)
            With mDrawPC
                .Current = 4
                .TextColor = Color.Black
            End With
            Call mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.Text, tx, y1, tx, y1)
            mDrawPC.Text = "-- " & Trim(accountsX(accountsIndex).com1)
            lopx = lopx + 1
        End If
        If Len(Trim(accountsX(accountsIndex).com2)) > 0 Then
            ' com2 goes to ly1 + 740 when com1 is blank and ly1 + 1060 when it is not.
            y1 = ly1 + (4 * spc) + ((lopx - 1) * spc * 2) + 100
            y2 = y1 - llo
            ly2 = y1 + 200
            With mDrawPC
                .Current = 4
                .FillStyle = BTIS.MetaDraw.FillStyle.Transparent
                .LineStyle = BTIS.MetaDraw.LineStyle.Solid
                .LineWidth = 1
                .LineColor = Color.FromName("blue")
                .BackStyle = BTIS.MetaDraw.BackStyle.Transparent
            End With
            st4n = Str(sx1) & Str(sy1) & Str(sx1 + 40) & Str(sy1 + 30)
            Call mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.Ellipse, lx1, y1, lx2, ly2)
            Call mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.Text, tx, y1, tx, y1)
            mDrawPC.Text = "-- " & Trim(accountsX(accountsIndex).com2)
            lopx = lopx + 1
        End If
        If Len(Trim(accountsX(accountsIndex).com3)) > 0 Then
            ' com3 goes to ly1 + 660 with no earlier comment, ly1 + 980 with one, and ly1 + 1300
            ' with both.
            y1 = ly1 + (4 * spc) + ((lopx - 1) * spc * 2) + 20
            y2 = y1 - llo
            ly2 = y1 + 200
            With mDrawPC
                .Current = 4
                .FillStyle = BTIS.MetaDraw.FillStyle.Transparent
                .LineStyle = BTIS.MetaDraw.LineStyle.Solid
                .LineWidth = 1
                .LineColor = Color.FromName("green")
                .BackStyle = BTIS.MetaDraw.BackStyle.Transparent
            End With
            st4n = Str(sx1) & Str(sy1) & Str(sx1 + 40) & Str(sy1 + 30)
            Call mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.Rectangle, lx1, y1, lx2, ly2)
            st4n = Str(sx1 + 45) & Str(sy1 - 5) & Str(sx1 + 100) & Str(sy1 + 55)
            Call mDrawPC.AddObject(BTIS.MetaDraw.ObjectTypes.Text, tx, y1, tx, y1)
            mDrawPC.Text = "-- " & Trim(accountsX(accountsIndex).com3)
        End If
    End Sub
End Class
