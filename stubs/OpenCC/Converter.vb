' Stand-in for StrConv's simplified/traditional Chinese conversion (Mono throws
' PlatformNotSupportedException for it): hands the text on to Debian's OpenCC library
' (libopencc1.1) with its configs t2s.json (to simplified) and s2t.json (to traditional).
Imports System.Runtime.InteropServices
Imports System.Text

Public Class Converter
    <DllImport("libopencc.so.1.1")> Private Shared Function opencc_open(ByVal configFileName As String) As IntPtr
    End Function
    <DllImport("libopencc.so.1.1")> Private Shared Function opencc_convert_utf8(ByVal handle As IntPtr, ByVal input As Byte(), ByVal length As UIntPtr) As IntPtr
    End Function
    <DllImport("libopencc.so.1.1")> Private Shared Sub opencc_convert_utf8_free(ByVal str As IntPtr)
    End Sub

    Private Shared converters As New Dictionary(Of String, IntPtr)

    ' config: "t2s.json" or "s2t.json". Text without Chinese comes back unchanged.
    Public Shared Function Convert(ByVal text As String, ByVal config As String) As String
        If String.IsNullOrEmpty(text) Then Return text
        Dim h As IntPtr
        SyncLock converters
            If Not converters.TryGetValue(config, h) Then
                h = opencc_open(config)
                If h = New IntPtr(-1) Then Throw New InvalidOperationException("OpenCC cannot open " & config)
                converters(config) = h
            End If
        End SyncLock
        Dim input As Byte() = Encoding.UTF8.GetBytes(text)
        Dim result As IntPtr = opencc_convert_utf8(h, input, New UIntPtr(CUInt(input.Length)))
        If result = IntPtr.Zero Then Return text
        Try
            Dim n As Integer = 0
            While Marshal.ReadByte(result, n) <> 0
                n += 1
            End While
            Dim bytes(n - 1) As Byte
            Marshal.Copy(result, bytes, 0, n)
            Return Encoding.UTF8.GetString(bytes)
        Finally
            opencc_convert_utf8_free(result)
        End Try
    End Function
End Class
