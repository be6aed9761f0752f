' Manages the current employee's system notifications and text messages. When the form is shown it
' binds dgvView to the vTbsyssmsd rows for that employee, reads the message serial and password
' from the user's registry, and reads the phone number from employees. The Register, ChargeUp,
' GetBalance and SendSMS buttons all pass the serial in txtZCXLH and turn the numeric result into
' a message box. Saving writes the phone number to two tables through execParamSql, then pushes
' grid edits through adtMain and requeries. Publishing a notice inserts a tbsyssms row, runs
' spSMS, and passes the count of pending log rows to the navigation form held in frmAccept.
Imports System
Imports Microsoft.Win32
Imports System.Windows.Forms
Imports JalsaVio

Public Class ufrmSMS
    Inherits JalsaVio.ufrmCommon


#Region "SMS接口调用声明"
    '注册企业短信帐号   输入：short Sn 企业序列号，varchar Password 密码，varchar EntName 企业名称,varchar LinkMan 联系人,
    '                          varchar Phone 电话,varchar mobile 手机,  varchar Email Email,varchar Fax 传真，varchar sAddress 地址， varchar Postcode 邮编   注册成功返回1


    '注销企业短信帐号，输入：Short sn    输出：String 注销：-12整数 正确注销：1  错误异常

    '短信充值，   输入:  sn 序列号，                                       输出：连接错误：101   短信充值成功：1

    '获得帐户余额 输入：  sn 序列号                                         输出：返回帐号余额，连接错误：101

    '发送短信  输入  sn 短信序列号 ,mn 手机号码  ct 短信内容  pri优先级
    ' 返回值  错误开户不成功：-2，密码错,联系软件供应商：-3，号码格式错误：-4，URL格式错误：-5,没开通不可用：-7，未注册：-10，未知错误：-13
    ' 发送成功：1

#End Region


    Private Sub ufrmSMS_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim regkey1 As RegistryKey
        Dim regkey2 As RegistryKey

        ' Both adapter commands must be bound to pubConn before this method calls Fill and
        ' btnSav1_Click later calls Update.
        adtMain.SelectCommand.Connection = pubConn
        adtMain.UpdateCommand.Connection = pubConn
        Call initGridColumns(readValue(Me.Tag, ""), "vTbsyssmsd", dgvView, pubEmpNo, False, "(isnull(isshow,0)=1)", True, True, True)

        ' Only rows whose empid equals the sysbh of the logged-in employee are loaded.
        ' btnSav1_Click rebuilds the same query when it refreshes.
        adtMain.SelectCommand.CommandText = "select * from vTbsyssmsd where (empid in (select sysbh from employees where 員工編號=" + AddYh(pubEmpNo, 3) + "))"
        adtMain.Fill(DsMain, "TBSYSSMSD")
        dgvView.DataMember = "TBSYSSMSD"

        ' Each flag column maps checked to True and unchecked to False, and treats indeterminate
        ' as False. So a null flag shows unchecked, and only Booleans are written back on Update.
        CType(dgvView.Columns("FLAG"), DataGridViewCheckBoxColumn).TrueValue = True
        CType(dgvView.Columns("FLAG"), DataGridViewCheckBoxColumn).FalseValue = False
        CType(dgvView.Columns("FLAG"), DataGridViewCheckBoxColumn).IndeterminateValue = False
        CType(dgvView.Columns("XTFLAG"), DataGridViewCheckBoxColumn).TrueValue = True
        CType(dgvView.Columns("XTFLAG"), DataGridViewCheckBoxColumn).FalseValue = False
        CType(dgvView.Columns("XTFLAG"), DataGridViewCheckBoxColumn).IndeterminateValue = False
        CType(dgvView.Columns("SJFLAG"), DataGridViewCheckBoxColumn).TrueValue = True
        CType(dgvView.Columns("SJFLAG"), DataGridViewCheckBoxColumn).FalseValue = False
        CType(dgvView.Columns("SJFLAG"), DataGridViewCheckBoxColumn).IndeterminateValue = False
        CType(dgvView.Columns("ALLOW"), DataGridViewCheckBoxColumn).TrueValue = True
        CType(dgvView.Columns("ALLOW"), DataGridViewCheckBoxColumn).FalseValue = False
        CType(dgvView.Columns("ALLOW"), DataGridViewCheckBoxColumn).IndeterminateValue = False

        regkey1 = My.Computer.Registry.CurrentUser
        ' The key is opened writable and created if it is missing, so the GetValue calls below
        ' never run on Nothing. btnReg_Click fills the key after a successful registration.
        regkey2 = regkey1.OpenSubKey("LRFSMS", True)
        If (regkey2 Is Nothing) Then
            regkey2 = regkey1.CreateSubKey("LRFSMS")
        End If

        txtZCXLH.Text = readValue(regkey2.GetValue("SMSSN"), "")
        txtZCMM.Text = readValue(regkey2.GetValue("SMSPWD"), "")

        txtSJH.Text = readValue(getFieldValue("employees", "手機", " where 員工編號=" + AddYh(pubEmpNo, 3)), "")

        Me.Text = readValue("系统通知与手机短信", ShowTyp)
        Call closeAll(Me)
    End Sub

    ''' <summary>
    ''' Only digits and backspace get into the phone box. A dot is rejected when the text already
    ''' holds one, and every other key is swallowed.
    ''' </summary>
    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSJH.KeyPress
        Select Case True
            Case (e.KeyChar.ToString.Trim = ".") And (DirectCast(sender, TextBox).Text.IndexOf(".") >= 0)
                e.Handled = True

            Case IsNumeric(e.KeyChar) Or (e.KeyChar = vbBack)
                e.Handled = False

            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub btnSav1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSav1.Click
        Dim StrSql As String


        ' The phone number is written to the SMS detail rows and to the employee record. Each ? is
        ' bound in order: the phone first, then the employee number.
        StrSql = "update tbsyssmsd set SJH=? where (empid in (select sysbh from employees where 員工編號=?))"
        execParamSql(StrSql, txtSJH.Text, pubEmpNo)

        StrSql = "update employees set 手機=? where 員工編號=?"
        execParamSql(StrSql, txtSJH.Text, pubEmpNo)

        ' Grid edits such as the flag checkboxes are pushed through adtMain's update command after
        ' the two direct updates.
        adtMain.Update(DsMain, "TBSYSSMSD")
        MessageBox.Show(readValue("设定已经更新成功", ShowTyp))

        '重新查询数据
        If (DsMain.Tables("TBSYSSMSD") IsNot Nothing) Then DsMain.Tables("TBSYSSMSD").Clear()


        ' The table is cleared first, so the refill does not add the reloaded rows on top of the
        ' old ones.
        adtMain.SelectCommand.CommandText = "select * from vTbsyssmsd where (empid in (select sysbh from employees where 員工編號=" + AddYh(pubEmpNo, 3) + "))"

        adtMain.Fill(DsMain, "TBSYSSMSD")
    End Sub

    ''' <summary>
    ''' Runs a statement with positional OleDb parameters, added in the same order as values.
    ''' </summary>
    Private Sub execParamSql(ByVal sql As String, ByVal ParamArray values() As Object)
        Dim cmd As New SqlOleDb.OleDbCommand(sql, pubConn)
        Dim opened As Boolean = False
        For Each v As Object In values
            ' OleDb matches ? markers by position, not by name, so the first value fills the first
            ' ? and so on.
            cmd.Parameters.AddWithValue("?", v)
        Next
        Try
            ' The connection is opened only when it is not already open, and the Finally block
            ' closes it only in that case. A connection that was open before the call stays open,
            ' even when ExecuteNonQuery throws.
            If (pubConn.State <> ConnectionState.Open) Then
                pubConn.Open()
                opened = True
            End If
            cmd.ExecuteNonQuery()
        Finally
            If opened Then pubConn.Close()
            cmd.Dispose()
        End Try
    End Sub


    Private Sub btnReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReg.Click
        Dim resu As Long
        Dim regkey1 As RegistryKey
        Dim regkey2 As RegistryKey

        ' Registers the serial and password typed in, with fixed contact details. The comment
        ' below lists the result codes.
        resu = Register(txtZCXLH.Text, txtZCMM.Text, "试用单位", "管理员", "", "13800000000", "sms@mail.example", "0000-00000000", "示例地址", "000000")


        '参数 1 注册请求成功。 0 本软件已经注册。 101 连接错误。  -14 企业名称中含有非法字符 -10 序列号格式不正确
        If (resu = 101) Then
            MsgBox("网络故障")
        ElseIf (resu = 0) Then
            MsgBox("注册失败,本软件已注册")
        ElseIf (resu = 1) Then
            MsgBox("注册成功")
            ' The serial and password are saved, trimmed, only when registration returns 1. This
            ' lets the Shown handler fill them in next time.
            regkey1 = My.Computer.Registry.CurrentUser
            regkey2 = regkey1.OpenSubKey("LRFSMS", True)
            If (regkey2 Is Nothing) Then
                regkey2 = regkey1.CreateSubKey("LRFSMS")
            End If
            regkey2.SetValue("SMSSN", Me.txtZCXLH.Text.Trim)
            regkey2.SetValue("SMSPWD", Me.txtZCMM.Text.Trim)

        Else
            ' Any code not handled above is shown as a raw number, for example -10 for a badly
            ' formed serial.
            MsgBox("其他错误值：" & resu)
        End If
    End Sub

    Private Sub btnCZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCZ.Click
        Dim resu As Long
        Dim str1, str2, str3 As String

        '充值
        '注意 : Sn为序列号,acco为帐号,Pass为密码

        str1 = Me.txtZCXLH.Text
        str2 = Me.txtCZKH.Text
        str3 = Me.txtCZMM.Text
        ' Plain variables are passed and then copied back into the text boxes, so whatever the
        ' call leaves in them is shown afterwards.
        resu = ChargeUp(str1, str2, str3)
        Me.txtCZMM.Text = str3
        Me.txtCZKH.Text = str2
        Me.txtZCXLH.Text = str1

        '参数 1 充值成功。 0 充值失败。 101 连接错误。  -4 序列号不存在
        '		-5 帐号不存在或密码错误。	-13 没有分配注册。	-14 需要注册 
        If (resu = 101) Then
            MsgBox("网络故障")
        ElseIf (resu = 0) Then
            MsgBox("充值失败,本存值卡已使用")
        ElseIf (resu = 1) Then
            MsgBox("充值成功")
        Else
            MsgBox("其他错误值：" & resu)
        End If
    End Sub

    Private Sub btnYE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYE.Click
        Dim resu As Long
        Dim Balance As String
        Dim str1 As String

        '获得帐户余额
        'INPUT : Sn = 序列号
        'OUTPUT: balance; 余额数据;

        Balance = Space(10)
        str1 = Me.txtZCXLH.Text
        ' Balance starts as a ten-character buffer of spaces. On result 1 its contents are shown
        ' followed by the currency unit.
        resu = GetBalance(str1, Balance)
        Me.txtZCXLH.Text = str1

        If (resu = 101) Then
            MsgBox("网络故障")
        ElseIf (resu = 1) Then
            MsgBox(Balance & " 元")
        ElseIf (resu = 0) Then
            MsgBox("得到余额失败")
        Else
            MsgBox("其他错误值:" & resu)
        End If
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim resu As Long


        ' Both the message text and the target number must be non-blank before anything is sent.
        If (txtSMS.Text.Trim = "") Or (txtSJHM.Text.Trim = "") Then
            MessageBox.Show(readValue("短信内容和手机号码不能为空", ShowTyp))
            Return
        End If

        '发送短信

        Dim str1 As String = Me.txtZCXLH.Text
        Dim str2 As String = Me.txtSJHM.Text
        Dim str3 As String = Me.txtSMS.Text
        Dim str4 As String = Me.txtYXJ.Text


        ' The priority is passed as text straight from txtYXJ. The serial, number, text and
        ' priority are copied back after the call, as in btnCZ_Click.
        resu = SendSMS(str1, str2, str3, str4)

        Me.txtYXJ.Text = str4
        Me.txtSMS.Text = str3
        Me.txtSJHM.Text = str2
        Me.txtZCXLH.Text = str1

        'int	返回值说明
        '		-2 密码错,联系软件供应商。 -3 号码格式错误。 -4 URL格式错误。
        '		-5 没开通不可用。 -6 发送超时。 -7 没有申请短信端口。 -8 请等待(已经有一条短信在发送)。
        '		-9 网络错误。 
        '		-10 未注册。 -11 余额不足。-13 未知错误。 1 成功。 
        If (resu = 101) Then
            MsgBox("网络故障")
        ElseIf (resu = 1) Then
            MsgBox("发送成功")
            ' The message text is cleared only after a successful send, so a failed message can be
            ' retried unchanged.
            txtSMS.Text = ""
        ElseIf (resu = 0) Then
            MsgBox("发送失败")
        Else
            MsgBox("其他错误值:" & resu)
        End If
    End Sub

    Private Sub btnPrc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrc.Click
        ' Only displays the fixed price text. No service is contacted.
        MessageBox.Show(readValue("手机短信: 0.1元/条(67个字)", ShowTyp))
    End Sub


#Region "发布通知"
    '发布通知
    Private Sub btnTZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTZ.Click
        Dim myParatyp As SqlOleDb.OleDbParameter
        Dim myParaoTion As SqlOleDb.OleDbParameter
        Dim myParaAuthUnit As SqlOleDb.OleDbParameter
        Dim ex As Exception
        Dim intMax As Long
        Dim mySql, STR As String
        Dim dr As SqlOleDb.OleDbDataReader

        If (txtTZ.Text.Trim = "") Then
            MessageBox.Show(readValue("通知的内容不能为空", ShowTyp))
            Return
        End If

        Try
            ' The next notice number is max(SYSBH)+1, or 1 when the table is empty. For example, a
            ' maximum of 41 gives STR = "42".
            STR = readValue(getFieldValue("tbsyssms", "max(SYSBH)", "where 1=1"), "")
            STR = IIf(STR = "", "0", STR)
            intMax = CLng(STR) + 1
            STR = intMax.ToString.Trim

            mySql = "insert into tbsyssms (SYSBH,FLAG,XTFLAG,SJFLAG,MODH,TITLE,STRSQL,STRGRP,STRORD,ISTXT,ISGB,QTXT,HTXT,"
            ' Prefixing 0 gives a literal such as 042, which SQL Server reads as 42. The select
            ' has no FROM, so exactly one row is inserted.
            mySql = mySql + "WSEL,WJG,JB,HJ,DHCF) select top 1 0" + STR + ","
            mySql = mySql + "1,1,0,'0'," + AddYh((pubEmpNo + "用户自定义" + Format(Date.Today, "yyyyMMddhhmmss")), 3) + ","
            ' The only ? binds the trimmed notice text to QTXT. WSEL stores a count query over
            ' tbsyssmslog for this notice number, with #@EMPID# left in it as a placeholder.
            mySql = mySql + "'','','',1,1,?,N'',"
            mySql = mySql + "N'select @intOutput=count(ITEMID) from tbsyssmslog where EMPID=#@EMPID# AND SMSBH=0" + STR + "',0,"
            mySql = mySql + "1001,0,'T'  "
            dr = Nothing
            execParamSql(mySql, txtTZ.Text.Trim)

            ' spSMS receives sysbh 0, the current pubEmpId and a 30-character output parameter,
            ' passed in that order.
            myParatyp = New SqlOleDb.OleDbParameter
            myParatyp.ParameterName = "@sysbh"
            myParatyp.Size = 20
            myParatyp.OleDbType = SqlOleDb.OleDbType.BigInt
            myParatyp.Direction = ParameterDirection.Input
            myParatyp.Value = 0

            myParaoTion = New SqlOleDb.OleDbParameter
            myParaoTion.ParameterName = "@empid"
            myParaoTion.Size = 20
            myParaoTion.OleDbType = SqlOleDb.OleDbType.Integer
            myParaoTion.Direction = ParameterDirection.Input
            myParaoTion.Value = pubEmpId

            myParaAuthUnit = New SqlOleDb.OleDbParameter
            myParaAuthUnit.ParameterName = "@str"
            myParaAuthUnit.OleDbType = SqlOleDb.OleDbType.VarChar
            myParaAuthUnit.Direction = ParameterDirection.Output
            myParaAuthUnit.Size = 30
            myParaAuthUnit.Value = ""

            exeProc("spSMS", False, New SqlOleDb.OleDbParameter() {myParatyp, myParaoTion, myParaAuthUnit})

            '发出通知
            pubStrTmp3 = readValue(getFieldValue("tbsyssmslog", "count(itemid)", "where (isnull(isxtold,0)=0) and (isnull(issjold,0)=0) and (empid=0" + pubEmpId + ") and (dat=convert(varchar,getdate(),23)) and isnull(hj,0)=0 "), "")
            ' An empty result counts as 0. With no pending rows the method ends without notifying
            ' the navigation form.
            If (CDbl(IIf(pubStrTmp3 = "", "0", pubStrTmp3)) <= 0) Then
                Exit Sub
            End If


            '发出通知
            If (frmAccept IsNot Nothing) Then
                ' The first time, only the count is stored and a new ufrmHint is created. Later
                ' calls update the count and point the existing hint at the first pending log row
                ' of this notice.
                If (DirectCast(frmAccept, ufrmsysFace_YS).mySmsTask Is Nothing) Then
                    DirectCast(frmAccept, ufrmsysFace_YS).mySmsCount = pubStrTmp3
                    DirectCast(frmAccept, ufrmsysFace_YS).mySmsTask = New ufrmHint
                Else
                    DirectCast(frmAccept, ufrmsysFace_YS).mySmsCount = pubStrTmp3
                    '查找itemid
                    pubStrTmp3 = readValue(getFieldValue("tbsyssmslog", "itemid", "where smsbh=0" + STR + " and (isnull(isxtold,0)=0) and (isnull(issjold,0)=0) and (empid=0" + pubEmpId + ") and (dat=convert(varchar,getdate(),23)) and isnull(hj,0)=0 order by itemid,jb"), "")
                    ' When no matching log row is found, myItemid is set to -1.
                    DirectCast(frmAccept, ufrmsysFace_YS).mySmsTask.myItemid = CLng(IIf(pubStrTmp3 = "", "-1", pubStrTmp3))
                End If
            Else
                ' Without the navigation form nothing is shown to the user, but the notice row and
                ' the spSMS results stay in the database.
                MessageBox.Show("通知未能发出原因:导航窗口未正常打开！")
            End If
        Catch ex
            ' A failure in any step, from numbering through the hint update, ends here. Steps that
            ' already ran are not undone.
            MessageBox.Show("通知未能发出:" & ex.Message)
        End Try
    End Sub


#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        closeAll(Me)
        Me.Close()
    End Sub

    Private Sub dgvView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvView.DoubleClick
        closeAll(Me)
        ' The column layout is saved under the form's Tag, which must hold an integer, or CInt
        ' throws.
        Call saveGridFormat(CInt(readValue(Me.Tag, "")), "vTbsyssmsd", pubEmpNo, "dgvView", Me.dgvView.Columns, False)
        MessageBox.Show(readValue("表格格式已经被记忆！", ShowTyp))
        closeAll(Me)
    End Sub

    Private Sub tabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabMain.SelectedIndexChanged
        ' The first tab is open to everyone. Every other tab has its panels enabled only for
        ' SYS01, and any other user gets a warning when selecting one.
        If (tabMain.SelectedIndex > 0) Then
            pnlTop.Enabled = (pubEmpNo = "SYS01")
            pnlClient.Enabled = (pubEmpNo = "SYS01")
            pnlBottom.Enabled = (pubEmpNo = "SYS01")
            If Not (pubEmpNo = "SYS01") Then MessageBox.Show(readValue("您无本版块的操作权限", ShowTyp))
        End If
    End Sub
End Class
