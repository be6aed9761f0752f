' Designer-generated partial form built on ufrmCommon that holds edit, bill-state and hashtable
' fields plus five picture boxes, declares an external native routine, and releases its designer
' components when disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ufrmTabOne
    Inherits JalsaVio.ufrmCommon

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim txtDat As TextBox
    Friend edtForm As New TFrmEdit
    Friend myhashTab As New Hashtable
    Friend BillState As TBillState
    ''' <summary>
    ''' One As clause covers all five names, so each is a PictureBox, initially Nothing.
    ''' </summary>
    Friend picSign1, picSign2, picSign3, picSign4, picSign5 As PictureBox

    ''' <summary>
    ''' Without Ansi or Unicode, Declare marshals these strings as ANSI.
    ''' </summary>
    Public Declare Sub CopyToClip Lib "Microcom.dll" (ByVal myID As Integer, ByVal yrID As Integer, ByVal EmpNo1 As String, ByVal EmpNam1 As String, ByVal Dat1 As String, ByVal EmpNo2 As String, ByVal EmpNam2 As String, ByVal Dat2 As String, ByVal Modbh As Double, ByVal Sysbh As Double, ByVal Strbh As String, ByVal Txt As String)

    Public Sub New()

        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, never from the finalizer; the base
        ' Dispose still runs either way.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
