' Shows the licensed unit on an about form: on load it reads the company row from the tbcwparam
' table and prefixes it with a label, and its buttons either close the form or open a web page.
Imports JalsaVio
Imports JalsaVio.sysUtils

''' <summary>
''' 系统版本说明
''' </summary>
''' <remarks></remarks>
Public Class ufrmXAbt
    ''' <summary>
    ''' The query takes the first valstr whose namstr is 'company'.
    ''' </summary>
    Private Sub ufrmXAbt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '读取单位信息
        Dim company As String = readValue(getFieldValue("tbcwparam", "top 1 valstr", " where namstr='company'"), "")
        '单位名称
        Me.lbCompany.Text = sysUtils.readValue("授权使用单位: " & company, sysUtils.ShowTyp)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        sysUtils.closeAll(Me)
        Me.Close()
    End Sub

    Private Sub btnMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMore.Click
        ' Process.Start passes the address to the shell, which opens it in the default browser.
        System.Diagnostics.Process.Start("http://www.budgetsoft.example/news/detail")
    End Sub
End Class
