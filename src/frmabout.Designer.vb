<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmabout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbli As System.Windows.Forms.Label
    Friend WithEvents lbll As System.Windows.Forms.Label
    Friend WithEvents lblv As System.Windows.Forms.Label
    Friend WithEvents lblUserDataPath As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents lbldp As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmabout))
        Me.lbli = New System.Windows.Forms.Label
        Me.lbll = New System.Windows.Forms.Label
        Me.lblv = New System.Windows.Forms.Label
        Me.lbldp = New System.Windows.Forms.Label
        Me.lblUserDataPath = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.cmdReset = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbli
        '
        Me.lbli.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbli.ForeColor = System.Drawing.Color.DimGray
        Me.lbli.Location = New System.Drawing.Point(68, 16)
        Me.lbli.Name = "lbli"
        Me.lbli.Size = New System.Drawing.Size(440, 39)
        Me.lbli.TabIndex = 3
        Me.lbli.Text = "Information"
        '
        'lbll
        '
        Me.lbll.ForeColor = System.Drawing.Color.DimGray
        Me.lbll.Location = New System.Drawing.Point(68, 182)
        Me.lbll.Name = "lbll"
        Me.lbll.Size = New System.Drawing.Size(459, 44)
        Me.lbll.TabIndex = 4
        Me.lbll.Text = "Legal"
        '
        'lblv
        '
        Me.lblv.ForeColor = System.Drawing.Color.Black
        Me.lblv.Location = New System.Drawing.Point(68, 63)
        Me.lblv.Name = "lblv"
        Me.lblv.Size = New System.Drawing.Size(440, 16)
        Me.lblv.TabIndex = 5
        Me.lblv.Text = "Version"
        '
        'lbldp
        '
        Me.lbldp.ForeColor = System.Drawing.Color.Black
        Me.lbldp.Location = New System.Drawing.Point(68, 88)
        Me.lbldp.Name = "lbldp"
        Me.lbldp.Size = New System.Drawing.Size(459, 42)
        Me.lbldp.TabIndex = 6
        Me.lbldp.Text = "Program Install Path:"
        '
        'lblUserDataPath
        '
        Me.lblUserDataPath.ForeColor = System.Drawing.Color.Black
        Me.lblUserDataPath.Location = New System.Drawing.Point(68, 134)
        Me.lblUserDataPath.Name = "lblUserDataPath"
        Me.lblUserDataPath.Size = New System.Drawing.Size(461, 42)
        Me.lblUserDataPath.TabIndex = 7
        Me.lblUserDataPath.Text = "User Data Path:"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(565, 266)
        Me.ShapeContainer1.TabIndex = 8
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape1
        '
        Me.RectangleShape1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.RectangleShape1.FillColor = System.Drawing.SystemColors.Desktop
        Me.RectangleShape1.FillGradientColor = System.Drawing.Color.Gainsboro
        Me.RectangleShape1.FillGradientStyle = Microsoft.VisualBasic.PowerPacks.FillGradientStyle.BackwardDiagonal
        Me.RectangleShape1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.DiagonalCross
        Me.RectangleShape1.Location = New System.Drawing.Point(5, 6)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(50, 251)
        '
        'cmdReset
        '
        Me.cmdReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReset.Location = New System.Drawing.Point(398, 237)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(143, 21)
        Me.cmdReset.TabIndex = 9
        Me.cmdReset.Text = "Restore Default Database"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'frmabout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(565, 266)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.lblUserDataPath)
        Me.Controls.Add(Me.lbldp)
        Me.Controls.Add(Me.lblv)
        Me.Controls.Add(Me.lbll)
        Me.Controls.Add(Me.lbli)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmabout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About Strategic Sales Manager"
        Me.ResumeLayout(False)

    End Sub

End Class
