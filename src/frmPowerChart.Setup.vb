Imports System.Data.SQLite
Imports BTIS.MetaDraw
Imports VB = Microsoft.VisualBasic

Partial Public Class frmPowerChart
    Inherits System.Windows.Forms.Form

    Public WithEvents pctPC As System.Windows.Forms.PictureBox
    Public WithEvents pctavSmall As System.Windows.Forms.PictureBox
    Public WithEvents pctafSmall As System.Windows.Forms.PictureBox
    Public WithEvents pctpbSmall As System.Windows.Forms.PictureBox
    Public WithEvents pctacSmall As System.Windows.Forms.PictureBox
    Public WithEvents pctmnSmall As System.Windows.Forms.PictureBox
    Public WithEvents pctavBig As System.Windows.Forms.PictureBox
    Public WithEvents pctafBig As System.Windows.Forms.PictureBox
    Public WithEvents pctpbBig As System.Windows.Forms.PictureBox
    Public WithEvents pctacBig As System.Windows.Forms.PictureBox
    Public WithEvents pctmnBig As System.Windows.Forms.PictureBox
    Public WithEvents lblyoffset As System.Windows.Forms.Label
    Public WithEvents lblxoffset As System.Windows.Forms.Label
    Public WithEvents lblhitable As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents lblhotspot As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblhandle As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblobjtag As System.Windows.Forms.Label
    Public WithEvents lblobjtype As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label

#Region "Form and Subroutines"

    Private Sub frmPowerChart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'After form loads, reset the form and meta draw size.
        Me.Width = 805
        Me.Height = 630
        ' Drawing happens only when enough blocks exist. PCMade picks between redrawing a saved
        ' chart and building a new one.
        If prepPowerChart() = True Then
            If PCMade() Then
                drawExistingPchart()
            Else
                newpc()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a new chart from crec and the lines in orec: counts each contact's connections,
    ''' sorts them most connected first, lists hubs and nodes, places the hubs from the root out,
    ''' lays out the page and draws. drawNewPchart saves the positions, so PCMade is then True.
    ''' </summary>
    Public Sub newpc()
        Dim i As Short
        nodecheck()
        connectsort()
        ' The steps below fill these without resizing them. Hubs and placed blocks are contacts,
        ' so at most crecs; a hub lists at most two blocks per line, so its list, cg and a
        ' HubChart row stay within 2 * objrecs, in at most crecs + 1 rows. PageMap reads HubChart
        ' from 1 to 12 each way.
        ReDim hub(crecs), BUList(crecs), cg(2 * objrecs), HubChart(crecs + 12, 2 * objrecs + 12)
        For i = 1 To crecs
            ReDim hub(i).dC(2 * objrecs)
        Next
        makehubnodelist()
        placeHubs()
        PageMap()
        ' drawNewPchart fills prec from slot 0, with the same headroom drawExistingPchart gives.
        ReDim prec(objrecs + 100)
        pCrec = 0
        precs = 0
        drawNewPchart()
    End Sub

    Public Function prepPowerChart() As Boolean
        'Prep mDraw
        mDrawPC.PicWidth = 0
        mDrawPC.PicHeight = 0
        mDrawPC.Clear()
        mDrawPC.ScaleUnits = BTIS.MetaDraw.ScaleUnits.Inches
        mDrawPC.OrigWidth = 9
        mDrawPC.OrigHeight = 6
        mDrawPC.PicLeft = 0
        mDrawPC.PicTop = 0
        ' 9000 x 6000 pairs with the 9 x 6 inch original size, a ratio of 1000 to 1 in each
        ' direction.
        mDrawPC.PicWidth = 9000
        mDrawPC.PicHeight = 6000
        mDrawPC.EventMask = BTIS.MetaDraw.EventMasks.None
        'Put the meta draw in the correct location and size.
        mDrawPC.Top = 50
        mDrawPC.Left = 5
        ' Left is 5, so subtracting 10 leaves 5 pixels on each side. Height minus 65 covers the 50
        ' at the top plus 15 below.
        mDrawPC.Width = Me.ClientRectangle.Width - 10     'Be sure that the tool box does not cover the meta draw.
        mDrawPC.Height = Me.ClientRectangle.Height - 65

        chrtscale = "norm"
        viewMode = "normal"
        opmode = 2
        ToolStripEditMode.Visible = False
        mDrawPC.EditMode = BTIS.MetaDraw.EditMode.None
        mDrawPC.HotSpots = True
        mDrawPC.GridAlign = True
        mDrawPC.GridShow = BTIS.MetaDraw.GridView.None
        mDrawPC.EditMode = BTIS.MetaDraw.EditMode.None
        mDrawPC.EventMask = BTIS.MetaDraw.EventMasks.None
        accountNameHolder = activeAccountName
        Me.Text = "Power Chart: " & activeAccountName
        'For the power chart, we will only display the blocks.  Since there will never be alot of block in the power chart.
        Dim noBlks As Integer
        Dim noCnts As Boolean = False
        ' AutoScale is turned off so the fixed 0.9 zoom takes effect. changeMode switches it back
        ' to First only when chrtscale is "norm".
        mDrawPC.AutoScale = BTIS.MetaDraw.AutoScaleMode.Off
        mDrawPC.ZoomFactor = 0.9#
        noBlks = 0
        For obj = 0 To objrecs - 1 'this does not include the first two locID and offset records
            If orec(obj).objtype = "block" Then
                noBlks = noBlks + 1
            End If
        Next obj
        ' The first pass only counts blocks so crec can be sized exactly before the second pass
        ' fills it. With no blocks this is ReDim crec(-1), an empty array, and the check below
        ' still stops the build.
        crecs = noBlks
        ReDim crec(crecs - 1)
        noBlks = 0
        For obj = 0 To objrecs - 1 'this does not include the first two locID and offset records
            If orec(obj).objtype = "block" Then
                'put the block information into the memory table
                crec(noBlks).firstname = orec(obj).firstname
                crec(noBlks).lastname = orec(obj).lastname
                crec(noBlks).title = orec(obj).title
                crec(noBlks).arecID = orec(obj).arecID
                crec(noBlks).blockID = orec(obj).blockID
                crec(noBlks).dSPri = orec(obj).dsPri
                crec(noBlks).dSBU = orec(obj).dsBU
                crec(noBlks).com1 = orec(obj).com1
                crec(noBlks).com2 = orec(obj).com2
                crec(noBlks).com3 = orec(obj).com3
                noBlks = noBlks + 1
            End If
        Next obj
        ' With zero or one block there is nothing to relate, so the user is told and False is
        ' returned; Load then draws nothing.
        If noBlks <= 1 Then
            MsgBox("Not enough contacts exists to build a Power Chart", MsgBoxStyle.Information, "Power Chart Information")
            Return (False)
        End If
        Return (True)

    End Function

    Private Sub frmPowerChart_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    End Sub


    Private Sub frmPowerChart_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    End Sub

    Private Sub changeMode()

        'Changes the viewmode to graphics
        If mDrawPC.Current > 5 Then
            mDrawPC.ObjSelected = False
        End If

        mDrawPC.GridShow = BTIS.MetaDraw.GridView.None
        mDrawPC.EditMode = BTIS.MetaDraw.EditMode.None

        If chrtscale = "norm" Then       'Pgroups Option
            mDrawPC.AutoScale = BTIS.MetaDraw.AutoScaleMode.First
        End If

    End Sub

    Function removeObj(ByVal objhndle As Integer) As Short
        'records has been read in to the access file for the particular chart.
        Dim orecnum As Short
        ' Handles 5 and below are never deletable here. changeMode uses the same cutoff before
        ' clearing a selection.
        If objhndle <= 5 Then
            Dim message As String
            message = "Only the Location Box Object can be deleted from the Power Chart."
            Dim style As Short, title As String, response As Short
            style = MsgBoxStyle.Information
            title = "Delete Chart Object"
            response = MsgBox(message, style, title)
            Return 0
        End If
        mDrawPC.Current = objhndle
        ' An empty tag means the object has no orec entry behind it, so it cannot be a location
        ' box.
        If mDrawPC.ObjTag = "" Then
            Dim response As Short
            Dim message As String
            Dim style As Short, title As String
            message = "Only the Location Box Object can be deleted from the Power Chart."
            style = MsgBoxStyle.Information
            title = "Delete Chart Object"
            response = MsgBox(message, style, title)
            Return 0
        End If
        ' The tag holds an orec index. CType throws if the tag is not numeric text.
        orecnum = CType(mDrawPC.ObjTag, Short)
        If orec(orecnum).objtype <> "lorec" Then
            Dim response As Short
            Dim message As String
            Dim style As Short, title As String
            message = "Only the Location Box Object can be deleted from the Power Chart."
            style = MsgBoxStyle.Information
            title = "Chart Delete Object"
            response = MsgBox(message, style, title)
            Return 0
        End If
        'Warn the user if this is needed
        If orec(orecnum).objtype = "lorec" Then
            ' The location box and its companion object aobjnum1 are removed together. The orec
            ' entry stays in place with delflag "9", so tags holding other orec indices still
            ' point at the right entries.
            mDrawPC.RemoveObject(objhndle)
            mDrawPC.RemoveObject(orec(orecnum).aobjnum1)
            orec(orecnum).aobjnum1 = 0
            orec(orecnum).aobjnum2 = 0
            orec(orecnum).delflag = "9"
            ' The function returns Short, so True becomes -1. Callers see -1 for a deletion and 0
            ' for a refusal.
            Return (True)
        End If
    End Function

    ''' <summary>
    ''' Returns the blockID of the first block whose rectangle contains the point, with all four
    ''' edges inclusive. Blocks flagged "9" are skipped. 0 means no block matched. x and Y are read
    ''' but never changed.
    ''' </summary>
    Function InOrgblock(ByRef x As Short, ByRef Y As Short) As Short
        Dim p As Integer, recfind As Boolean
        For p = 0 To objrecs - 1
            If orec(p).objtype = "block" And (orec(p).delflag <> "9") Then 'see if the active block is in an ORG block
                recfind = (x >= orec(p).l_xs And Y >= orec(p).t_ys And x <= orec(p).r_xf And Y <= orec(p).b_yf)
                If recfind = True Then
                    Return (orec(p).blockID)
                End If
            End If
        Next p
        Return (0)
    End Function

#End Region

End Class
