' Declares the designer half of a form that inherits ufrmTabOne, holding its control fields and
' two module-level state fields. The constructor builds the controls, and Dispose releases the
' component container before passing disposal to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ufrmHrqjd
    Inherits RALBETRA.ufrmTabOne

#Region "模块级变量"
    ''' <summary>
    ''' Starts False for each new form instance.
    ''' </summary>
    Private blCompute As Boolean = False
    Private strDefsel As String
#End Region

    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents control fields exist before any handler
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' A False disposing means a finalizer call, where managed components must be left alone;
        ' the Nothing check covers a form without a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs in every case.
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtHour As System.Windows.Forms.TextBox
    Friend WithEvents btnXbm As System.Windows.Forms.Button
    Friend WithEvents txtTXBZ As System.Windows.Forms.TextBox
    Friend WithEvents txtJTBZ As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtLEFTDAY As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtJTGJ As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lbTs As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents dgvMain As System.Windows.Forms.DataGridView
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite the txt prefix, this is a ComboBox.
    ''' </summary>
    Friend WithEvents txtCFNAM As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtEMPID As System.Windows.Forms.TextBox
    Friend WithEvents txtYER As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label

End Class
