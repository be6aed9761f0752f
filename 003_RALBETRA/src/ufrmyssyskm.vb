' Designer half of a form derived from ufrmTabOne, holding its text boxes, combo boxes, labels,
' buttons, a panel and four OleDbCommand objects as WithEvents fields. The constructor runs
' InitializeComponent, which sets up these fields. Dispose releases the designer's component
' container first and then hands off to the base form, so the form's own resources go before the
' inherited cleanup.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ufrmyssyskm
    Inherits RALBETRA.ufrmTabOne

    ''' <summary>
    ''' Declared with Dim, so it is private to this class, and nothing in this part of the class
    ''' sets or reads it.
    ''' </summary>
    Dim strDefsel As String

    ''' <summary>
    ''' Any code that touches the WithEvents controls must run after InitializeComponent, because
    ''' until then those fields are Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when the finalizer calls this, and managed objects must not be
        ' touched then. components stays Nothing when the form has no container-owned components,
        ' so it needs the null check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether disposing is True or False, so ufrmTabOne always does its own cleanup.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in the other part of this partial class attach to these controls
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents txtEXP2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEXP1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtEXP3 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmbTYPNAM As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtDAT02 As System.Windows.Forms.TextBox
    Friend WithEvents txtTYPID As System.Windows.Forms.TextBox
    Friend WithEvents txtTYPBH As System.Windows.Forms.TextBox
    Friend WithEvents cmbQTHSXM As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDWZDW As System.Windows.Forms.TextBox
    Friend WithEvents cmbHSWB As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDWZ As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHSWBMC As System.Windows.Forms.ComboBox
    Friend WithEvents cmbYEFX As System.Windows.Forms.ComboBox
    Friend WithEvents txtDWRATE As System.Windows.Forms.TextBox
    Friend WithEvents txtEASYCODE As System.Windows.Forms.TextBox
    Friend WithEvents txtKMMC As System.Windows.Forms.TextBox
    Friend WithEvents txtKMBH As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbJDBH As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These command objects are held as WithEvents fields in the same way as the controls.
    ''' </summary>
    Friend WithEvents OleDbCommand5 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand6 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand7 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand8 As SqlOleDb.OleDbCommand
    Friend WithEvents btnGWLB As System.Windows.Forms.Button
    Friend WithEvents pnlInit1 As System.Windows.Forms.Panel
    Friend WithEvents btnDelrow As System.Windows.Forms.Button
    Friend WithEvents btnTwo As System.Windows.Forms.Button
    Friend WithEvents btnPerson As System.Windows.Forms.Button
    Friend WithEvents btnDept As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label

End Class
