' Lays out a power chart of connected blocks on a fixed page grid, and forwards move and delete
' actions for objects drawn on it. placeHubs walks outward from the first connectcount entry
' through each hub's child list. It writes every block once into HubChart, column by column, and
' records placed blocks in the shared BUList. PageMap reads that chart, transposes it when it is
' taller than wide, passes it to TransferMap, pulls cells back inside a 7 by 5 area and places
' each block's nodes. getNearestRC and findany report free cells through nearestcol and
' nearestrow, which stay 0 when no cell is found.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Math
Imports System.Data.SQLite

Partial Public Class frmPowerChart
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds HubChart one column at a time. Column 1 holds the root, column 2 the root hub's
    ''' children, and each later column the unplaced children of every hub in the previous column.
    ''' Because BUList is checked first, a block reached twice appears only where it is first met.
    ''' Example: root A has B and C, and hub B has C and D; the result is A | B C | D.
    ''' </summary>
    Sub placeHubs() 'use to be in gen_module
        Dim icG, i, j, t, ht, fg, k, bu As Short
        Dim match As Boolean
        Dim chart_row, cH, cI() As Short
        j = 1
        i = 1
        BUcount = 1
        ' The root is always added to BUList, but it is written to HubChart only when it has
        ' connections.
        If connectcount(0).connections > 0 Then HubChart(i, j) = connectcount(0).blockID
        BUList(BUcount) = connectcount(0).blockID
        match = False
        For t = 1 To hubs
            If connectcount(0).blockID = hub(t).hubBlockID Then match = True : Exit For
        Next
        ' If no hub record matches the root, only the root is charted and BUcount stays 1.
        If match = False Then Exit Sub
        For k = 1 To hub(t).items
            cg(k) = hub(t).dC(k)
        Next
        icG = hub(t).items
        OptimizeVGroup(icG)

        i += 1
        j = 0
        For k = 1 To icG
            match = False
            For cH = 1 To BUcount
                If cg(k) = BUList(cH) Then
                    match = True : Exit For
                End If
            Next
            If match = False Then
                j += 1
                HubChart(i, j) = cg(k)
                BUcount += 1
                BUList(BUcount) = cg(k) 'preserve cg(7) array
            End If
        Next
        ' cI copies the hub's full child list, including children skipped as already placed, as
        ' the frontier for the loop below.
        chart_row = icG
        ReDim cI(chart_row + 1)
        For fg = 1 To chart_row
            cI(fg) = cg(fg)
        Next

        ' Each pass writes one more column. CountNextCol judges from the frontier whether another
        ' column is needed.
        Do While CountNextCol(cI, chart_row) > 0
            i += 1
            j = 0
            For fg = 1 To chart_row
                match = False
                For ht = 1 To hubs
                    ' Only frontier entries that are hubs add children. After Exit For, ht holds
                    ' the matching hub's index.
                    If cI(fg) = hub(ht).hubBlockID Then
                        match = True : Exit For
                    End If
                Next
                If match = True Then
                    icG = 0
                    For cH = 1 To hub(ht).items
                        match = False
                        'check if dc is in bulist()
                        For bu = 1 To BUcount
                            If hub(ht).dC(cH) = BUList(bu) Then
                                match = True : Exit For
                            End If
                        Next
                        If match = False Then
                            icG += 1
                            cg(icG) = hub(ht).dC(cH)
                        End If
                    Next cH
                    ' Groups of one or two children keep the order the hub lists them in.
                    If icG > 2 Then OptimizeVGroup(icG)
                    ' Rechecking BUList drops a child listed twice by the same hub, because its
                    ' first copy is added to BUList below.
                    For cH = 1 To icG
                        match = False
                        For bu = 1 To BUcount
                            If cg(cH) = BUList(bu) Then
                                match = True : Exit For
                            End If
                        Next
                        If match = False Then
                            j += 1
                            HubChart(i, j) = cg(cH)
                            BUcount += 1
                            BUList(BUcount) = cg(cH)
                        End If
                    Next cH
                End If
            Next
            ' The new frontier is exactly the column just written. An empty column leaves
            ' chart_row at 0.
            chart_row = j
            ReDim cI(chart_row)
            For cH = 1 To chart_row
                cI(cH) = HubChart(i, cH)
            Next
        Loop

    End Sub
    ''' <summary>
    ''' Fits HubChart onto PageChart, a page of 7 columns by 5 rows with the column as the first
    ''' index, as the final loop reads it. It then places the nodes of each charted block around
    ''' that block.
    ''' </summary>
    Sub PageMap()
        Dim i 'created because when nothing connects with a hub, columns get reversed
        Dim c, swap As Short
        ReDim PageChart(12, 12)
        ReDim colitems(12)
        ReDim rowitems(12)

        Dim MaxCol As Short = 7

        Dim besthub, nextbest, i_row, j As Short
        Dim icolumn, columncount, rowcount, c_row, c_column, bubble As Short
        Dim irow As Short
        Dim flag As Boolean
        Dim MaxColCount As Short = 5
        For bubble = 1 To 12
            colitems(bubble) = 0
        Next
        besthub = 0
        ' colitems(c) counts filled cells from the top of column c and stops at the first gap.
        For c_column = 1 To 12
            For c_row = 1 To 12
                If HubChart(c_column, c_row) > 0 Then colitems(c_column) += 1 Else Exit For
            Next
        Next

        ' besthub becomes the count of leading non-empty columns, which is the chart width.
        besthub = 0
        For c = 1 To 12
            If colitems(c) > 0 Then besthub = c Else Exit For
        Next

        For c = 1 To 12 'put row count in rowitems()
            rowitems(c) = 0
        Next
        nextbest = 0
        For c_row = 1 To 12
            For c_column = 1 To 12
                If HubChart(c_column, c_row) > 0 Then rowitems(c_row) += 1
            Next
        Next
        nextbest = 0
        ' nextbest becomes the tallest column height.
        For c = 1 To 12
            If colitems(c) > nextbest Then nextbest = colitems(c)
        Next 'find largest colcount number
        flag = False
        ' A chart taller than wide is transposed across the diagonal, and the counts and the width
        ' and height pair are swapped to match. Example: 3 columns whose tallest holds 6 becomes 6
        ' columns, giving besthub 6 and nextbest 3.
        If nextbest > besthub Then 'reverse chart
            For c = 1 To 12
                For i = 1 To 12
                    If i > c Then
                        swap = HubChart(i, c)
                        HubChart(i, c) = HubChart(c, i)
                        HubChart(c, i) = swap
                    End If
                Next
            Next
            For c = 1 To 12
                swap = rowitems(c)
                rowitems(c) = colitems(c)
                colitems(c) = swap
            Next
            swap = besthub
            besthub = nextbest
            nextbest = swap
            flag = True
        End If
        TransferMap(nextbest, besthub, flag)

        ' When rows run past 5, occupied cells beyond row 5 in first-index positions 1 to 7 are
        ' moved to free cells. A cell with no free target stays where it is.
        If nextbest > MaxColCount Then
            For columncount = MaxColCount + 1 To nextbest
                For rowcount = 1 To 7
                    If PageChart(rowcount, columncount) > 0 Then
                        nearestrow = 0
                        nearestcol = 0
                        getNearestRC(rowcount, MaxColCount)
                        If nearestrow > 0 And nearestcol > 0 Then
                            PageChart(nearestcol, nearestrow) = PageChart(rowcount, columncount)
                            PageChart(rowcount, columncount) = 0
                        End If
                    End If
                Next
            Next
        End If
        ' Cells in columns 8 and beyond are moved next. Passing 7 as the row always searches the
        ' lower band.
        If besthub > MaxCol Then
            For j = 1 To 5
                For i_row = 8 To besthub
                    If PageChart(i_row, j) > 0 Then
                        nearestrow = 0
                        nearestcol = 0
                        getNearestRC(7, j)
                        If nearestrow > 0 And nearestcol > 0 Then
                            PageChart(nearestcol, nearestrow) = PageChart(i_row, j)
                            PageChart(i_row, j) = 0
                        End If
                    End If
                Next i_row
            Next j
        End If

        ' Nodes are placed only for blocks inside the 7 by 5 area. c_row is reused here to hold
        ' the block ID.
        For icolumn = 1 To 7
            For irow = 1 To 5
                If PageChart(icolumn, irow) > 0 Then
                    c_row = PageChart(icolumn, irow)
                    PlaceAllNodes(icolumn, irow, c_row)
                End If
            Next irow
        Next icolumn
    End Sub
    ''' <summary>
    ''' A node of block blid whose dC is not yet in BUList goes to a free cell in the band chosen by
    ''' the block's row. It is then added to BUList so it is placed only once. With no free cell,
    ''' the node is skipped.
    ''' </summary>
    Sub PlaceAllNodes(ByRef col As Short, ByRef row As Short, ByRef blid As Short)
        Dim i, bu
        Dim row_counter As Short
        Dim match As Boolean
        row_counter = 0
        For i = 1 To nodes
            If node(i).hubBlockID = blid Then
                match = False
                'find node.dc in BUList
                For bu = 1 To BUcount
                    If node(i).dC = BUList(bu) Then match = True : Exit For
                Next
                If match = False Then
                    getNearestRC(row, col)
                    If nearestcol > 0 And nearestrow > 0 Then 'if row and col are free, place node else return nearestrow nearestcol
                        PageChart(nearestcol, nearestrow) = node(i).dC
                        BUcount += 1
                        BUList(BUcount) = node(i).dC
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rows below 3 search columns 1 to 5 of rows 1 and 2. Other rows search columns 1 to 7, going
    ''' from row 5 up to row 3. The first free cell in column order wins.
    ''' </summary>
    Sub getNearestRC(ByRef row As Short, ByRef col As Short)
        nearestcol = 0 : nearestrow = 0
        Dim r, c
        Select Case row
            Case Is < 3
                For c = 1 To 5
                    For r = 1 To 2
                        If PageChart(c, r) = 0 Then
                            nearestrow = r : nearestcol = c : Exit Sub
                        End If
                    Next r
                Next c
                ' findany runs only when the band is full, and it may still leave both values 0.
                If nearestcol = 0 Then findany() 'no place to put node below, look everywhere
            Case Is >= 3
                For c = 1 To 7
                    For r = 5 To 3 Step -1
                        If PageChart(c, r) = 0 Then
                            nearestrow = r : nearestcol = c : Exit Sub
                        End If
                    Next r
                Next c
                If nearestcol = 0 Then findany() 'no place to put node below, look everywhere
        End Select
    End Sub
    ''' <summary>
    ''' Searches the whole page, skipping column 1 in rows 4 and 5.
    ''' </summary>
    Sub findany()
        'last choice to find a place for node

        Dim c_row, c_column, c_final_col As Short
        ' Exit For leaves only the column loop, so a later row with a free cell overwrites the
        ' result. Example: free cells at (3,1) and (2,4) give column 2, row 4.
        For c_row = 1 To 5
            If c_row > 3 Then c_final_col = 2 Else c_final_col = 1
            For c_column = c_final_col To 7
                If PageChart(c_column, c_row) = 0 Then
                    nearestcol = c_column : nearestrow = c_row : Exit For
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' ObjTag gives the prec index of the dragged object. Object types other than node and lorec
    ''' are ignored.
    ''' </summary>
    Public Sub MovePCObject(ByVal metaobjectnum As Integer)
        Dim i As Short
        i = mDrawPC.ObjTag
        Select Case Trim(prec(i).objtype)
            Case "node" : moveNode(i, metaobjectnum)
            Case "lorec" : moveLocBox(i)
        End Select
    End Sub
    ''' <summary>
    ''' An arrow is removed only when its object number is positive, so 0 marks an empty arrow slot.
    ''' </summary>
    Public Sub arrowgonePC(ByVal i As Short)
        If prec(i).aobjnum1 > 0 Then mDrawPC.RemoveObject(prec(i).aobjnum1)
        If prec(i).aobjnum2 > 0 Then mDrawPC.RemoveObject(prec(i).aobjnum2)
        If prec(i).aobjnum3 > 0 Then mDrawPC.RemoveObject(prec(i).aobjnum3)
        If prec(i).aobjnum4 > 0 Then mDrawPC.RemoveObject(prec(i).aobjnum4)
    End Sub
End Class
