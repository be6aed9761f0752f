' Holds the designer-generated half of the ufrmYssystz form, which extends ufrmMore. The
' constructor runs the base constructor and then InitializeComponent. Dispose releases the
' component container before handing off to the base form. The remaining members are WithEvents
' control fields (labels, text boxes, buttons, a combo box, a panel and a tab page) that the
' form's code reads and handles events on.
Imports SqlOleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ufrmYssystz
    Inherits ufrmMore

    Sub New()
        ' The base constructor must finish before InitializeComponent runs, so ufrmMore's setup is
        ' complete before this form's controls are built.
        Call MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components may be Nothing, and this check keeps Dispose from being called on it. When
        ' disposing is False, as on the finalizer path, managed components are not touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case, after the container is released, so the base form still frees its
        ' own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive these controls' events; assigning a new
    ''' control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txt1SYYS As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txt1YGZE As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txt1SYYZ As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txt1YSQJ1 As System.Windows.Forms.TextBox
    Friend WithEvents txt1MEMO As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtFHE As System.Windows.Forms.TextBox
    Friend WithEvents cmbFH As System.Windows.Forms.ComboBox
    Friend WithEvents lbJE As System.Windows.Forms.Label
    Friend WithEvents txt1KMMC1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt1KMBH1 As System.Windows.Forms.TextBox
    Friend WithEvents txt1KHMC1 As System.Windows.Forms.TextBox
    Friend WithEvents txt1KHID1 As System.Windows.Forms.TextBox
    Friend WithEvents txt1KHBH1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt1KMID1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtJSBH As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' Clicks on these buttons reach handlers only through Handles clauses naming these fields, so
    ''' renaming a field breaks that wiring.
    ''' </summary>
    Friend WithEvents btnXkm As System.Windows.Forms.Button
    Friend WithEvents btnDelrow As System.Windows.Forms.Button
    Friend WithEvents btnClsone As System.Windows.Forms.Button
    Friend WithEvents btnXbxr As System.Windows.Forms.Button
    Friend WithEvents btnCancellr As System.Windows.Forms.Button
    Friend WithEvents btnXyskm As System.Windows.Forms.Button
    Friend WithEvents btnXdx As System.Windows.Forms.Button
    Friend WithEvents btn1Xdx As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btn1Clear As System.Windows.Forms.Button
    Friend WithEvents txtEXP01 As System.Windows.Forms.TextBox

End Class
