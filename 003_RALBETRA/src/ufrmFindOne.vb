' Partial form class that declares the form's panels, buttons, menu items, calendar and checkbox,
' plus working fields, and releases its component container on disposal. The constructor builds
' the controls through InitializeComponent, and Dispose frees the container before handing off to
' the base form's cleanup.
Imports SqlOleDb
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports JalsaVio.MutiLanguage

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ufrmFindOne
    Inherits JalsaVio.ufrmCommon

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets this class's handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlToolBar As System.Windows.Forms.Panel
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents tsmExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExp4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmModWidth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmModTitle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmFormat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmLine1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmFind As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmFrozen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmShowOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmShare As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDefShow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmsFindFirst As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents tsmTolCount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDetCount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsPop As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiExp3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalendarPicker As System.Windows.Forms.MonthCalendar
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiJust As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkFormat As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Declared with Dim at class level, so it is Private, and it stays Nothing until something
    ''' assigns a TextBox.
    ''' </summary>
    Dim txtDat As TextBox
    ''' <summary>
    ''' Each form instance creates its own TFrmEdit when the form is constructed.
    ''' </summary>
    Friend edtForm As New TFrmEdit
    ''' <summary>
    ''' Created eagerly, so it is never Nothing when first used. Its keys and values are untyped
    ''' objects.
    ''' </summary>
    Friend myhashTab As Hashtable = New Hashtable

    Friend BillState As TBillState
    ''' <summary>
    ''' These picture boxes are not created here and stay Nothing until assigned.
    ''' </summary>
    Friend picSign1 As PictureBox
    Friend picSign2 As PictureBox
    Friend picSign3 As PictureBox
    Friend picSign4 As PictureBox

    ''' <summary>
    ''' InitializeComponent must run first, so the WithEvents controls exist before any other code
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose, never from the finalizer path,
        ' and only if it was ever created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own cleanup is never skipped.
        MyBase.Dispose(disposing)
    End Sub
End Class
