' Builds a power chart on the mDrawPC drawing surface from a 7-by-5 grid of block IDs, then adds
' the connecting lines and a legend. drawNewPchart first draws a node for each grid block that has
' a matching crec record, copying its data into prec and its centre into prec and the matching
' orec. It then turns each live "iline" orec into one to three prec line entries, using lins and
' linetypeset from lineanalyze, before calling drawPlines. pCrec is the next free prec slot, and
' precs is kept equal to it after each entry. ArrowsPC adds arrowhead strokes to the current
' drawing object, and trimPCLine pulls a segment's ends inward by radius.
Option Strict Off
Option Explicit On

Partial Public Class frmPowerChart
    Inherits System.Windows.Forms.Form
#Region "DRAWING POWER POINT CHART"

	'
	'
	'
	Sub drawNewPchart()
		Dim mPRq() As Short
		Dim t
		Dim midX, midY As Integer
		Dim objrecExist As Boolean
		Dim xx, xi, t1, t2 As Integer
		Dim cx, rx As Short
		ReDim mPRq(1)
		'
		'Cleaning the page
		'
		mDrawPC.Visible = True
		mDrawPC.ObjMove(13) : mDrawPC.Current = 5
		'
		Dim st As String
		st = "SSM Power Chart.    " & "Account:  " & Trim(accountsX(accountsIndex).accountName)
		st = st & "   Author:  " & Trim(reg.fname) & " " & Trim(reg.lname) & ",   " & Trim(reg.organization)
		st = st & "  Date:   " & DateString & "         "
		'
		For rx = 1 To 7
			For cx = 1 To 5
				If PageChart(rx, cx) > 0 Then
					calcPagePoz(rx, cx, midY, midX)
					'
					objrecExist = False
					' Exit For leaves xi on the matching crec index, which the copy below reads;
					' with no match the cell is skipped and no prec slot is used.
					For xi = 0 To crecs - 1
						If crec(xi).blockID = PageChart(rx, cx) Then
							objrecExist = True
							xx = xi : Exit For
						End If
					Next xi
					If objrecExist = True Then
						prec(pCrec).objtype = "node"
						prec(pCrec).lastname = crec(xi).lastname
						prec(pCrec).firstname = crec(xi).firstname
						prec(pCrec).title = crec(xi).title
						prec(pCrec).dsPri = trimz(crec(xi).dSPri)
						prec(pCrec).dsBU = trimz(crec(xi).dSBU)
						styleP = Trim(crec(xi).dSPri)
						styleS = Trim(crec(xi).dSBU)
						'
						prec(pCrec).dsPtype = Chr(32)
						prec(pCrec).dsStype = Chr(32)
						If styleP = cAC Or styleP = cAV Then prec(pCrec).dsPtype = "T"
						If styleP = cMN Or styleP = cAF Then prec(pCrec).dsPtype = "P"
						If styleP = cPB Then prec(pCrec).dsPtype = "PP"
						'
						If styleS = cAC Or styleS = cAV Then prec(pCrec).dsStype = "T"
						If styleS = cMN Or styleS = cAF Then prec(pCrec).dsStype = "P"
						If styleS = cPB Then prec(pCrec).dsStype = "PP"
						'
						prec(pCrec).com1 = crec(xi).com1
						prec(pCrec).com2 = crec(xi).com2
						prec(pCrec).com3 = crec(xi).com3
						drawnode(pCrec, midY, midX)
						' monumber keeps whatever mDrawPC.Current holds once drawnode returns.
						prec(pCrec).monumber = mDrawPC.Current
						prec(pCrec).pcmidX = midX
						prec(pCrec).pcmidY = midY
						prec(pCrec).blockID = PageChart(rx, cx)
						'
						For xi = 0 To objrecs - 1
							If orec(xi).blockID = PageChart(rx, cx) Then
								orec(xi).pcmidX = midX
								orec(xi).pcmidY = midY
								orec(xi).dsPtype = prec(pCrec).dsPtype
								orec(xi).dsStype = prec(pCrec).dsStype
								Exit For
							End If
						Next xi
						precs = pCrec + 1 : pCrec = precs
					End If
				End If
			Next cx
		Next rx
		' Input lines loop
		For xi = 0 To objrecs - 1
			' delflag "9" is the same mark given to lorec records at the end, so such lines are
			' skipped.
			If orec(xi).objtype = "iline" And orec(xi).delflag <> "9" Then
				' find starting line point relate to a page chart space
				For rx = 1 To 7
					For cx = 1 To 5
						If PageChart(rx, cx) = orec(xi).startOrgBlk Then
							calcPagePoz(rx, cx, midY, midX)
							prec(pCrec).l_xs = midX
							prec(pCrec).t_ys = midY
							Exit For
						End If
					Next cx
				Next rx
				' find ending line point relate to page chart space
				For rx = 1 To 7
					For cx = 1 To 5
						If PageChart(rx, cx) = orec(xi).endOrgBlk Then
							calcPagePoz(rx, cx, midY, midX)
							prec(pCrec).r_xf = midX
							prec(pCrec).b_yf = midY
							Exit For
						End If
					Next cx
				Next rx
				' The start and end nodes' style types go into the shared startdsP/startdsS and
				' enddsP/enddsS; if no prec matches, the values from the previous line stay.
				For t1 = 0 To precs
					If prec(t1).blockID = orec(xi).startOrgBlk Then
						startdsP = prec(t1).dsPtype
						startdsS = prec(t1).dsStype
						Exit For
					End If
				Next t1
				'
				For t2 = 0 To precs
					If prec(t2).blockID = orec(xi).endOrgBlk Then
						enddsP = prec(t2).dsPtype
						enddsS = prec(t2).dsStype
						Exit For
					End If
				Next t2
				'
				prec(pCrec).startOrgBlk = orec(xi).startOrgBlk
				prec(pCrec).endOrgBlk = orec(xi).endOrgBlk
				prec(pCrec).ilinetype = orec(xi).ilinetype
				If prec(pCrec).startOrgBlk = 5 Then t = prec(pCrec).endOrgBlk
				' lineanalyze is read back through lins and linetypeset; for example lins = 2
				' gives two prec entries with the same end points, typed linetypeset(1) and
				' linetypeset(2).
				lineanalyze(orec(xi).ilinetype)
				prec(pCrec).ilinetype = linetypeset(1)
				' Each extra entry copies the previous entry's geometry and blocks, then takes its
				' own type from linetypeset.
				If lins = 2 Then
					pCrec = pCrec + 1 : precs = pCrec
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
					pCrec = pCrec + 1 : precs = pCrec
					prec(pCrec).l_xs = prec(pCrec - 1).l_xs
					prec(pCrec).t_ys = prec(pCrec - 1).t_ys
					prec(pCrec).r_xf = prec(pCrec - 1).r_xf
					prec(pCrec).b_yf = prec(pCrec - 1).b_yf
					prec(pCrec).ilinetype = prec(pCrec - 1).ilinetype
					prec(pCrec).startOrgBlk = prec(pCrec - 1).startOrgBlk
					prec(pCrec).endOrgBlk = prec(pCrec - 1).endOrgBlk
					prec(pCrec).ilinetype = linetypeset(2)
					'
					pCrec = pCrec + 1 : precs = pCrec
					prec(pCrec).l_xs = prec(pCrec - 1).l_xs
					prec(pCrec).t_ys = prec(pCrec - 1).t_ys
					prec(pCrec).r_xf = prec(pCrec - 1).r_xf
					prec(pCrec).b_yf = prec(pCrec - 1).b_yf
					prec(pCrec).ilinetype = prec(pCrec - 1).ilinetype
					prec(pCrec).startOrgBlk = prec(pCrec - 1).startOrgBlk
					prec(pCrec).endOrgBlk = prec(pCrec - 1).endOrgBlk
					prec(pCrec).ilinetype = linetypeset(3)
				End If
				' drawPlines runs once after all entries for this line exist, then pCrec moves
				' past the last of them.
				drawPlines()
				pCrec = pCrec + 1 : precs = pCrec
				'
			End If
		Next xi
		'
		drwPchLegend()
		' Every lorec record is marked "9" and has its arrow numbers and label cleared before
		' saveDBS is called.
		For xi = 0 To objrecs - 1
			If orec(xi).objtype = "lorec" Then
				orec(xi).delflag = "9"
				orec(xi).aobjnum1 = 0
				orec(xi).label = ""
				orec(xi).aobjnum2 = 0
			End If
		Next xi
		'
		saveDBS()
	End Sub

	''' <summary>
	''' Adds two arrowhead strokes at the end point and/or start point of the current drawing
	''' object, storing each stroke's object number in prec(objrec).
	''' </summary>
	Sub ArrowsPC(ByRef objrec As Short, ByRef sides As Short)
        Dim rx2, ry2 As Single
        Dim rx1, ry1, sx1, sy1, sx2, sy2 As Single
        Dim k As Short ' arrow geomtry coeficient
        Dim a As Single
        Dim Points() As Point
        Dim wObjType, wCurrent
        Dim pix As Short
        Dim q(1) As Integer
        ReDim Points(1)
        '
        'k --> arrow geometry coeficient
        pix = 1 : k = 80
        '
        wObjType = mDrawPC.ObjType
        wCurrent = mDrawPC.Current
        '
        Points(1) = New Point
        pix = 1
        ' Parameter 1 gives the end point and parameter 0 the start point, both in pixels.
        Points = mDrawPC.ObjGetParams(1, pix, BTIS.MetaDraw.CoordType.Pixels)
        Dim rx As Integer = Points(0).X
        Dim sx As Integer
        Dim fsx As Single
        Dim ry As Integer = Points(0).Y '1 end
        pix = 1
        Points = mDrawPC.ObjGetParams(0, pix, BTIS.MetaDraw.CoordType.Pixels)
        sx = Points(0).X
        Dim sy As Integer = Points(0).Y '0 start
        '
        If (rx > sx) Then
            fsx = 1
        Else
            fsx = -1
        End If
        '
        'calculate angle between 3 o'clock axe and the end point in mouse coordinates
        'get angle
        If (sx - rx = 0) Then
            If (ry > sy) Then
                a = 4.71239
            Else
                a = 1.5708
            End If
        Else
            a = Math.Atan((ry - sy) / (rx - sx))
        End If
        'get two arrow corrdinates
        rx1 = Int(rx - (Math.Cos(a + PI_6) * k * fsx))
        ry1 = Int(ry - (Math.Sin(a + PI_6) * k * fsx))

        rx2 = Int(rx - (Math.Cos(a - PI_6) * k * fsx))
        ry2 = Int(ry - (Math.Sin(a - PI_6) * k * fsx))

        ' Str puts a leading space before positive numbers, so each b entry reads as four
        ' space-separated values.
        b(1) = Str(rx) & Str(ry) & Str(rx1) & Str(ry1)
        b(2) = Str(rx) & Str(ry) & Str(rx2) & Str(ry2)
        '
        sx1 = Int(sx + (Math.Cos(a + PI_6) * k * fsx))
        sy1 = Int(sy + (Math.Sin(a + PI_6) * k * fsx))
        sx2 = Int(sx + (Math.Cos(a - PI_6) * k * fsx))
        sy2 = Int(sy + (Math.Sin(a - PI_6) * k * fsx))
        b(3) = Str(sx) & Str(sy) & Str(sx1) & Str(sy1)
        b(4) = Str(sx) & Str(sy) & Str(sx2) & Str(sy2)
        '
        mDrawPC.Current = 4
        mDrawPC.LineStyle = BTIS.MetaDraw.LineStyle.Solid
        mDrawPC.LineColor = System.Drawing.Color.FromName("darkgray")
        mDrawPC.LineWidth = 1
        '
        If sides = 0 Or sides = 10 Then '(0)Right=out bound 10 bidirectional
        Else
            If sides <> 2 And sides <> 5 And sides <> 8 Then
                mDrawPC.AddObject(OBJT_LINE, rx, ry, rx1, ry1)
                ' After AddObject, mDrawPC.Current is read as the new stroke's object number.
                prec(objrec).aobjnum1 = mDrawPC.Current
                mDrawPC.ObjVisible = True
                mDrawPC.ObjTag = "arrow"

                mDrawPC.AddObject(OBJT_LINE, rx, ry, rx2, ry2)
                prec(objrec).aobjnum2 = mDrawPC.Current
                mDrawPC.ObjTag = "arrow"
                mDrawPC.ObjVisible = True
            End If
            ' (1)Left (4)bidirectionnal (7) both directions
            If sides <> 1 And sides <> 4 And sides <> 7 Then
                mDrawPC.AddObject(OBJT_LINE, sx, sy, sx1, sy1)
                prec(objrec).aobjnum3 = mDrawPC.Current
                mDrawPC.ObjVisible = True
                mDrawPC.ObjTag = "arrow"

                mDrawPC.AddObject(OBJT_LINE, sx, sy, sx2, sy2)
                prec(objrec).aobjnum4 = mDrawPC.Current
                mDrawPC.ObjTag = "arrow"
                mDrawPC.ObjVisible = True
            End If
        End If
        '
    End Sub
	'
	'
    Sub trimPCLine(ByRef xs As Integer, ByRef ys As Integer, ByRef xf As Integer, ByRef yf As Integer)
        Dim y, s As Single
        s = radius
        ' y is the acute angle from horizontal, found from absolute differences; each of the four
        ' branches picks signs so both ends move toward each other. Example: (0,0) to (30,40) with
        ' radius 10 gives y = 0.927 and moves the ends to (6,8) and (24,32).
        If xf <> xs Then
            y = Math.Atan(Math.Abs(yf - ys) / Math.Abs(xf - xs))
            If xs > xf And ys > yf Then
                xs = xs - Int(s * Math.Cos(y))
                ys = ys - Int(s * Math.Sin(y))
                xf = xf + Int(s * Math.Cos(y))
                yf = yf + Int(s * Math.Sin(y))
                Exit Sub
            End If
            If xs > xf And ys < yf Then
                xs = xs - Int(s * Math.Cos(y))
                ys = ys + Int(s * Math.Sin(y))
                xf = xf + Int(s * Math.Cos(y))
                yf = yf - Int(s * Math.Sin(y))
                Exit Sub
            End If
            If xs < xf And ys < yf Then
                xs = xs + Int(s * Math.Cos(y))
                ys = ys + Int(s * Math.Sin(y))
                xf = xf - Int(s * Math.Cos(y))
                yf = yf - Int(s * Math.Sin(y))
                Exit Sub
            End If
            If xs < xf And ys > yf Then
                xs = xs + Int(s * Math.Cos(y))
                ys = ys - Int(s * Math.Sin(y))
                xf = xf - Int(s * Math.Cos(y))
                yf = yf + Int(s * Math.Sin(y))
                Exit Sub
            End If
            ' A horizontal segment matches none of the strict branches above, so it is shortened
            ' by s along x directly.
            If ys = yf Then
                If xf > xs Then
                    xf = xf - s
                    xs = xs + s
                Else
                    xf = xf + s
                    xs = xs - s
                End If
            End If
        Else
            ' A vertical segment is shortened along y; a zero-length segment is left unchanged.
            If yf > ys Then
                yf = yf - s
                ys = ys + s
            ElseIf yf < ys Then
                yf = yf + s
                ys = ys - s
            End If
        End If
    End Sub
	'
#End Region
End Class
