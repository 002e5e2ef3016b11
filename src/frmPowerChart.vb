' Partial form class for a chart window, holding the designer-declared controls and its own state
' fields. The controls are a MetaDraw drawing surface, a menu with copy-to-clipboard, print and
' close items, and two tool strips of labels and separators. Dispose releases the component
' container and then the base form, and the constructor only calls InitializeComponent.
Imports System.Drawing.Printing
Imports BTIS.MetaDraw

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPowerChart
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form's Dispose run even if disposing the container throws.
        Try
            ' The container is released only on an explicit dispose; when disposing is False or no
            ' container was created, this step is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mDrawPC As BTIS.MetaDraw.MetaDraw
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToClipboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripEditMode As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripMain As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripEditPC As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripPCFitWindow As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripPCFullSize As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripEditExit As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripEditAddLocBox As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripEditDelLocBox As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripMainOptimize As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMainSpacer As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' Holds π/6 rounded to four decimal places, about 30 degrees in radians.
    ''' </summary>
    Private Const PI_6 As Double = 0.5236

    ''' <summary>
    ''' VB array bounds give the upper index, so b and lin each have five slots, 0 through 4.
    ''' </summary>
    Dim b(4) As String
    Dim lin(4) As linetype
    Dim lins As Short

    Dim startdsP As String
    Dim startdsS As String
    Dim enddsP As String
    Dim enddsS As String
    Dim viewMode As String

    Dim accountNameHolder As String

    ''' <summary>
    ''' Declared without a size, these arrays stay Nothing until they are sized with ReDim.
    ''' </summary>
    Dim colitems() As Short
    Dim rowitems() As Short

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
