' Stand-in for the SMS gateway EUCPComm.dll (a Windows DLL that cannot be had): the five
' functions ufrmSMS calls, answering with the codes its comments give. Registering answers
' success (1). A top-up is a payment and answers unpaid: 101, the connection error. The balance
' is AccountBalance, 0 unless a test sets it. A message is appended to EUCPComm.outbox.txt beside
' the program as "number<Tab>text" and answers 1; a number that is not 11 digits starting with 1
' answers -3, the number format error.
Imports System.Text.RegularExpressions

Public Module Gateway
    Public AccountBalance As Decimal = 0

    Public Function Register(ByVal sn As String, ByVal pwd As String, ByVal EntName As String, ByVal LinkMan As String, ByVal Phone As String, ByVal mobile As String, ByVal Email As String, ByVal Fax As String, ByVal sAddress As String, ByVal Postcode As String) As Long
        Return 1
    End Function

    Public Function UnRegister(ByVal sn As String) As Long
        Return 1
    End Function

    Public Function ChargeUp(ByVal sn As String, ByVal acco As String, ByVal pass As String) As Long
        Return 101
    End Function

    ' Balance is the buffer the DLL writes the amount into.
    Public Function GetBalance(ByVal sn As String, ByRef Balance As String) As Long
        Balance = AccountBalance.ToString()
        Return 1
    End Function

    Public Function SendSMS(ByVal sn As String, ByVal mn As String, ByVal ct As String, ByVal priority As String) As Long
        If Not Regex.IsMatch(mn.Trim(), "^1\d{10}$") Then Return -3
        IO.File.AppendAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EUCPComm.outbox.txt"), mn.Trim() & vbTab & ct & vbCrLf)
        Return 1
    End Function
End Module
