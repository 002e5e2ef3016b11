' Declares a form's controls and working fields. The constructor runs InitializeComponent, and
' Dispose releases the component container before handing off to the base form. Option Strict On
' means values stored into the Short array need explicit conversion.
Option Explicit On
Option Strict On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmdsQuestions
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form's Dispose runs even if releasing the container throws.
        Try
            ' Only an explicit Dispose (disposing True) releases managed components, and the
            ' Nothing check covers a form with no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach to these controls through Handles clauses and
    ''' re-attach when a field is reassigned.
    ''' </summary>
    Friend WithEvents cmdt7Next As System.Windows.Forms.Button
    Friend WithEvents cmdt8Next As System.Windows.Forms.Button
    Friend WithEvents cmdt9Update As System.Windows.Forms.Button
    Friend WithEvents PanelHelp As System.Windows.Forms.Panel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdCloseHelp As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txthelp As System.Windows.Forms.TextBox
    Friend WithEvents lblname As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblNewSDS As System.Windows.Forms.Label
    Friend WithEvents lblNewPDS As System.Windows.Forms.Label
    Friend WithEvents cmdt2Prev As System.Windows.Forms.Button
    Friend WithEvents cmdt3Prev As System.Windows.Forms.Button
    Friend WithEvents cmdt4Prev As System.Windows.Forms.Button
    Friend WithEvents cmdt5Prev As System.Windows.Forms.Button
    Friend WithEvents cmdt6Prev As System.Windows.Forms.Button
    Friend WithEvents cmdt7Prev As System.Windows.Forms.Button
    Friend WithEvents cmdt8Prev As System.Windows.Forms.Button
    Friend WithEvents cmdt9Prev As System.Windows.Forms.Button

    Dim helpt As String

    Dim checkblock As Boolean

    Dim dsDataStr As String
    Dim newPDS As String
    Dim newSDS As String
    ''' <summary>
    ''' An upper bound of 100 gives 101 elements, indices 0 to 100.
    ''' </summary>
    Dim dsData(100) As Short

End Class
