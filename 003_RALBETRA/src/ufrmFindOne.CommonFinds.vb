Imports JalsaVio

Partial Public Class ufrmFindOne
    Inherits JalsaVio.ufrmCommon

#Region "Common Functions Define"
    ''' <summary>
    ''' Runs four queries for this module and the current employee, reusing the shared reader
    ''' pubRead1 and the buffer pubStrTmp1, so each block must finish reading before the next
    ''' ExecSQL. Common finds become menu items, restriction finds become edtForm.Limitwhe,
    ''' home-page finds become edtForm.Firstwhe, and the granted A–D actions fill cmsPop.
    ''' </summary>
    Private Sub getCommFind(ByVal mm As ToolStripMenuItem)
        sysUtils.ExecSQL("select findnam,findsql from tbsysfind " & _
                         "where (modbh=" & sysUtils.AddYh(myhashTab("BH").ToString, 3) & ") and (findtyp=N'常用') and " & _
                         "(findnam in (select findnam from tbsysfindyh where gh=N" & sysUtils.AddYh(sysUtils.pubEmpNo, 3) & "))", _
                         True, sysUtils.pubRead1, True)
        ' Each granted common find becomes a drop-down item under mm whose Tag holds its SQL
        ' condition for EHandler. Items are appended to mm without clearing it, whereas cmsPop is
        ' cleared below.
        While sysUtils.pubRead1.Read()
            Dim mmm As ToolStripItem = mm.DropDownItems.Add(sysUtils.readValue(sysUtils.pubRead1.GetValue(0)))
            mmm.Tag = sysUtils.readValue(sysUtils.pubRead1.GetValue(1))
            AddHandler CType(mmm, ToolStripMenuItem).Click, AddressOf EHandler
        End While	'加入常用查询
        ' pubStrTmp1 is shared, so it is reset before each accumulation.
        sysUtils.pubStrTmp1 = ""
        sysUtils.ExecSQL("select findnam,findsql from tbsysfind " & _
                         "where (modbh=" & sysUtils.AddYh(myhashTab("BH").ToString, 3) & ") and (findtyp=N'限制') and " & _
                         "(findnam in (select findnam from tbsysfindyh where gh=N" & sysUtils.AddYh(sysUtils.pubEmpNo, 3) & "))", _
                         True, sysUtils.pubRead1, True)
        While sysUtils.pubRead1.Read()
            ' " and " is inserted only between conditions: rows "A=1" and "B=2" give "A=1 and
            ' B=2".
            sysUtils.pubStrTmp1 = sysUtils.returnStr(sysUtils.pubStrTmp1.ToString.Trim = "", "", sysUtils.pubStrTmp1 & " and ")
            sysUtils.pubStrTmp1 = sysUtils.pubStrTmp1 & sysUtils.readValue(sysUtils.pubRead1.GetValue(1))
        End While
        ' No restriction rows gives "(1=1)", so Limitwhe is never empty. With conditions X and Y
        ' and a DEFWHERE of Z, the result is "(X and Y) and Z".
        edtForm.Limitwhe = sysUtils.returnStr(sysUtils.pubStrTmp1.ToString.Trim = "", "(1=1)", "(" & sysUtils.pubStrTmp1 & ")")
        edtForm.Limitwhe = edtForm.Limitwhe + sysUtils.returnStr(myhashTab("DEFWHERE").ToString.Trim = "", "", " and " + myhashTab("DEFWHERE").ToString.Trim)
        ' Only @EmpNo is replaced at this point; EHandler replaces it and the other tokens again
        ' when a query runs.
        edtForm.Limitwhe = edtForm.Limitwhe.Replace("@EmpNo", sysUtils.pubEmpNo)	'加入限制查询

        sysUtils.pubStrTmp1 = ""
        sysUtils.ExecSQL("select findnam,findsql from tbsysfind " & _
                         "where (modbh=" & sysUtils.AddYh(myhashTab("BH").ToString, 3) & ") and (findtyp=N'首頁') and " & _
                         "(findnam in (select findnam from tbsysfindyh where gh=N" & sysUtils.AddYh(sysUtils.pubEmpNo, 3) & "))", _
                         True, sysUtils.pubRead1, True)

        While sysUtils.pubRead1.Read()
            sysUtils.pubStrTmp1 = sysUtils.returnStr(sysUtils.pubStrTmp1.ToString.Trim = "", "", sysUtils.pubStrTmp1 & " and ")
            sysUtils.pubStrTmp1 = sysUtils.pubStrTmp1 & sysUtils.readValue(sysUtils.pubRead1.GetValue(1))
        End While
        ' Built like Limitwhe but without DEFWHERE, so no rows gives "(1=1)".
        edtForm.Firstwhe = sysUtils.returnStr(sysUtils.pubStrTmp1.ToString.Trim = "", "(1=1)", "(" & sysUtils.pubStrTmp1 & ")")		'加入常首页查询

        sysUtils.pubStrTmp1 = ""
        ' cmsPop is rebuilt from scratch, and only the letters A to D are read from tbsysfindyh.
        Me.cmsPop.Items.Clear()
        sysUtils.ExecSQL("select findnam from tbsysfindyh " & _
                         "where (bh=" & sysUtils.AddYh(myhashTab("BH").ToString, 3) & ") and (gh=N" & sysUtils.AddYh(sysUtils.pubEmpNo, 3) & ") and " & _
                         "((findnam=N'A') or (findnam=N'B') or (findnam=N'C') or (findnam=N'D'))", _
                         True, sysUtils.pubRead1, True)
        While sysUtils.pubRead1.Read()
            ' A granted letter adds items only when that step has a HJn_HJNAM set. Each such
            ' letter adds two items: one tagged A–D for EHandlerSH1 and one tagged E–H for
            ' EHandlerSH2. A pairs with E, B with F, C with G and D with H.
            If sysUtils.readValue(sysUtils.pubRead1.GetValue(0)) = "A" And sysUtils.readValue(myhashTab("HJ1_HJNAM")) <> "" Then
                Dim mmm As ToolStripItem = Me.cmsPop.Items.Add(sysUtils.readValue(myhashTab("HJ1_CZNAM")))
                AddHandler CType(mmm, ToolStripMenuItem).Click, AddressOf EHandlerSH1
                mmm.Tag = "A"
                mmm = Me.cmsPop.Items.Add(sysUtils.readValue(myhashTab("HJ1_CZNAM_F")))
                AddHandler CType(mmm, ToolStripMenuItem).Click, AddressOf EHandlerSH2
                mmm.Tag = "E"
            ElseIf sysUtils.readValue(sysUtils.pubRead1.GetValue(0)) = "B" And sysUtils.readValue(myhashTab("HJ2_HJNAM")) <> "" Then
                Dim mmm As ToolStripItem = Me.cmsPop.Items.Add(sysUtils.readValue(myhashTab("HJ2_CZNAM")))
                AddHandler CType(mmm, ToolStripMenuItem).Click, AddressOf EHandlerSH1
                mmm.Tag = "B"
                mmm = Me.cmsPop.Items.Add(sysUtils.readValue(myhashTab("HJ2_CZNAM_F")))
                AddHandler CType(mmm, ToolStripMenuItem).Click, AddressOf EHandlerSH2
                mmm.Tag = "F"
            ElseIf sysUtils.readValue(sysUtils.pubRead1.GetValue(0)) = "C" And sysUtils.readValue(myhashTab("HJ3_HJNAM")) <> "" Then
                Dim mmm As ToolStripItem = Me.cmsPop.Items.Add(sysUtils.readValue(myhashTab("HJ3_CZNAM")))
                AddHandler CType(mmm, ToolStripMenuItem).Click, AddressOf EHandlerSH1
                mmm.Tag = "C"
                mmm = Me.cmsPop.Items.Add(sysUtils.readValue(myhashTab("HJ3_CZNAM_F")))
                AddHandler CType(mmm, ToolStripMenuItem).Click, AddressOf EHandlerSH2
                mmm.Tag = "G"
            ElseIf sysUtils.readValue(sysUtils.pubRead1.GetValue(0)) = "D" And sysUtils.readValue(myhashTab("HJ4_HJNAM")) <> "" Then
                Dim mmm As ToolStripItem = Me.cmsPop.Items.Add(sysUtils.readValue(myhashTab("HJ4_CZNAM")))
                AddHandler CType(mmm, ToolStripMenuItem).Click, AddressOf EHandlerSH1
                mmm.Tag = "D"
                mmm = Me.cmsPop.Items.Add(sysUtils.readValue(myhashTab("HJ4_CZNAM_F")))
                AddHandler CType(mmm, ToolStripMenuItem).Click, AddressOf EHandlerSH2
                mmm.Tag = "H"
            End If
        End While
    End Sub

    ''' <summary>
    ''' Builds the master query from Mainsel (or * when blank), the MGRDTAB source, Limitwhe and the
    ''' clicked item's Tag. It then replaces the employee and department tokens and clears and
    ''' refills the master table.
    ''' </summary>
    Private Sub EHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        sysUtils.pubStrTmp1 = "select " & sysUtils.returnStr(edtForm.Mainsel.Trim = "", "*", edtForm.Mainsel.Trim) & " from " & _
                              myhashTab("MGRDTAB") & " where (1=1) "
        ' Limitwhe "(1=1)" and Tag "X" give "select * from T where (1=1)  and (1=1) and (X)".
        sysUtils.pubStrTmp1 = sysUtils.pubStrTmp1 & sysUtils.returnStr(edtForm.Limitwhe = "", "", " and " + edtForm.Limitwhe)
        ' An empty Tag adds nothing. Otherwise the condition is wrapped in parentheses, so its OR
        ' terms stay inside it.
        sysUtils.pubStrTmp1 = sysUtils.pubStrTmp1 & sysUtils.returnStr(sender.tag.ToString.Trim = "", "", " and (" + sender.tag.ToString.Trim + ")")
        ' String.Replace is case-sensitive, so both spellings @EmpNo and @EmpNO are handled; other
        ' case variants stay in the SQL as written.
        sysUtils.pubStrTmp1 = sysUtils.pubStrTmp1.Replace("@EmpNo", sysUtils.pubEmpNo)
        sysUtils.pubStrTmp1 = sysUtils.pubStrTmp1.Replace("@EmpNO", sysUtils.pubEmpNo)
        sysUtils.pubStrTmp1 = sysUtils.pubStrTmp1.Replace("@EmpNam", sysUtils.pubEmpNam)
        sysUtils.pubStrTmp1 = sysUtils.pubStrTmp1.Replace("@DepNo", sysUtils.pubDepNo)
        sysUtils.pubStrTmp1 = sysUtils.pubStrTmp1.Replace("@DepNam", sysUtils.pubDepNam)
        sysUtils.pubStrTmp1 = sysUtils.pubStrTmp1.Replace("@DepId", sysUtils.pubDepId)	'锁加几个工号

        edtForm.MainAdpt.SelectCommand.CommandText = sysUtils.pubStrTmp1
        ' Clearing first makes the table hold only this query's rows instead of adding them to the
        ' previous result.
        edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
        edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
    End Sub

    ''' <summary>
    ''' Handles the step items tagged A–D. It asks for a decision in ufrmAuditDlg and checks that
    ''' the record meets the step's condition. It then updates the status and stamp fields in the
    ''' master table, logs the event, updates the on-screen fields and runs the step's check
    ''' procedure.
    ''' </summary>
    Private Sub EHandlerSH1(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myKsztControl, myJszhControl, mySHR, myjsztControl As Control
        Dim mySql, myConstr, myFIELD3, myTIME3FIELD, myempnamfield, mygfield, myproc As String
        Dim myhjtyp, mypicfield, myhjnam, mydat, mypicfield_f As String
        mySql = ""
        myhjtyp = ""
        myconstr = ""
        mypicfield = ""
        myTime3field = ""
        myempnamfield = ""
        mygfield = ""
        myhjnam = ""
        mydat = ""
        mypicfield_f = ""
        ' pubStrTmp1 is cleared before the dialog because the answer is read from it afterwards,
        ' so a stale value cannot count as a decision. Empty after the dialog means nothing is
        ' changed. The remark comes back in pubStrTmp2.
        sysUtils.pubStrTmp1 = ""
        Dim mydlg1 As New JalsaVio.ufrmAuditDlg
        mydlg1.DefaultCheck = True
        mydlg1.ShowDialog()
        If sysUtils.pubStrTmp1 = "" Then
            Exit Sub
        Else
            myhjnam = sysUtils.pubStrTmp1
            mydat = sysUtils.pubStrTmp2
            ' The Tag selects which HJn_ configuration set is used; any tag other than A–D exits
            ' without changes.
            myhjtyp = CType(sender, ToolStripMenuItem).Tag.ToString.Trim
            If myhjtyp = "A" Then
                sysUtils.pubStrTmp1 = myhashTab("HJ1_KSZT").ToString.Trim
                ' "Yes" picks the step's JSZT status and any other answer its FDZT status.
                ' pubStrTmp2 now holds that status, replacing the remark, which was copied into
                ' mydat first.
                sysUtils.pubStrTmp2 = IIf(myhjnam.Trim = "Yes", myhashTab("HJ1_JSZT").ToString.Trim, myhashTab("HJ1_FDZT").ToString.Trim)
                myTime3field = myhashTab("HJ1_INSSTAFIED").ToString.Trim
                myconstr = myhashTab("HJ1_COND").ToString.Trim
                myEmpNamField = myhashTab("HJ1_INSNAMFIED").ToString.Trim
                myGField = myhashTab("HJ1_INSGHFIED").ToString.Trim
                myFIELD3 = myhashTab("HJ1_INSDATFIED").ToString.Trim
                myproc = myhashTab("HJ1_PROC").ToString.Trim
                mypicfield = myhashTab("HJ1_PIC").ToString.Trim
                mypicfield_f = myhashTab("HJ1_PIC_F").ToString.Trim
                myjsztControl = edtForm.HJ1_Stat
                myKsztControl = edtForm.HJ1_Date
                myjszhControl = edtForm.HJ1_User	'附加工号名
                mySHR = edtForm.HJ1_GH	'附加工号
            ElseIf myhjtyp = "B" Then	'附加日期时间
                sysUtils.pubStrTmp1 = myhashTab("HJ2_KSZT").ToString.Trim
                sysUtils.pubStrTmp2 = IIf(myhjnam.Trim = "Yes", myhashTab("HJ2_JSZT").ToString.Trim, myhashTab("HJ2_FDZT").ToString.Trim)
                myTime3field = myhashTab("HJ2_INSSTAFIED").ToString.Trim
                myconstr = myhashTab("HJ2_COND").ToString.Trim
                myEmpNamField = myhashTab("HJ2_INSNAMFIED").ToString.Trim
                myGField = myhashTab("HJ2_INSGHFIED").ToString.Trim
                myFIELD3 = myhashTab("HJ2_INSDATFIED").ToString.Trim
                myproc = myhashTab("HJ2_PROC").ToString.Trim
                mypicfield = myhashTab("HJ2_PIC").ToString.Trim
                mypicfield_f = myhashTab("HJ2_PIC_F").ToString.Trim
                myjsztControl = edtForm.HJ2_Stat
                myKsztControl = edtForm.HJ2_Date
                myjszhControl = edtForm.HJ2_User	'附加工号名
                mySHR = edtForm.HJ2_GH	'附加工号名加工号
            ElseIf myhjtyp = "C" Then	'附加日期时间
                sysUtils.pubStrTmp1 = myhashTab("HJ3_KSZT").ToString.Trim
                sysUtils.pubStrTmp2 = IIf(myhjnam.Trim = "Yes", myhashTab("HJ3_JSZT").ToString.Trim, myhashTab("HJ3_FDZT").ToString.Trim)
                myTime3field = myhashTab("HJ3_INSSTAFIED").ToString.Trim
                myconstr = myhashTab("HJ3_COND").ToString.Trim
                myEmpNamField = myhashTab("HJ3_INSNAMFIED").ToString.Trim
                myGField = myhashTab("HJ3_INSGHFIED").ToString.Trim
                myFIELD3 = myhashTab("HJ3_INSDATFIED").ToString.Trim
                myproc = myhashTab("HJ3_PROC").ToString.Trim
                mypicfield = myhashTab("HJ3_PIC").ToString.Trim
                mypicfield_f = myhashTab("HJ3_PIC_F").ToString.Trim
                myjsztControl = edtForm.HJ3_Stat
                myKsztControl = edtForm.HJ3_Date
                myjszhControl = edtForm.HJ3_User	'附加工号名
                mySHR = edtForm.HJ3_GH	'附加工号名加工号
            ElseIf myhjtyp = "D" Then	'附加日期时间
                sysUtils.pubStrTmp1 = myhashTab("HJ4_KSZT").ToString.Trim
                sysUtils.pubStrTmp2 = IIf(myhjnam.Trim = "Yes", myhashTab("HJ4_JSZT").ToString.Trim, myhashTab("HJ4_FDZT").ToString.Trim)
                myTime3field = myhashTab("HJ4_INSSTAFIED").ToString.Trim
                myconstr = myhashTab("HJ4_COND").ToString.Trim
                myEmpNamField = myhashTab("HJ4_INSNAMFIED").ToString.Trim
                myGField = myhashTab("HJ4_INSGHFIED").ToString.Trim
                myFIELD3 = myhashTab("HJ4_INSDATFIED").ToString.Trim
                myproc = myhashTab("HJ4_PROC").ToString.Trim
                mypicfield = myhashTab("HJ4_PIC").ToString.Trim
                mypicfield_f = myhashTab("HJ4_PIC_F").ToString.Trim
                myjsztControl = edtForm.HJ4_Stat
                myKsztControl = edtForm.HJ4_Date
                myjszhControl = edtForm.HJ4_User	'附加工号名
                mySHR = edtForm.HJ4_GH	'附加工号名加工号
            Else
                Exit Sub
            End If
            mysql = ""
            ' The record must exist with this system number and also satisfy the step's HJn_COND
            ' when one is set; otherwise nothing is written.
            mysql = sysUtils.getFieldValue(myhashTab("MASTTAB").ToString.Trim, "sysbh", " where (SYSBH=" & SysNoLabel.Text.Trim & ") " & _
                    sysUtils.returnStr(myconstr.Trim = "", "", " and " & myconstr.Trim))
            If mysql.ToString.Trim = "" Then
                MsgBox(sysUtils.readValue("处理未能执行！", sysUtils.ShowTyp))
                Exit Sub
            End If
            ' The status field is always set. The date, user name, user number, decision ("1" for
            ' Yes, "0" otherwise) and remark fields are added only when their configured column
            ' names are non-blank. The row is chosen by MASTKEY equal to the system number.
            mysql = "update " & myhashTab("MASTTAB").ToString.Trim & " set " & myTIME3FIELD & "=N" & sysUtils.AddYh(sysUtils.pubStrTmp2, 0)
            mysql = mysql & sysUtils.returnStr(myFIELD3.Trim = "", "", "," & myFIELD3 & "=N" & sysUtils.AddYh( _
                    Format(Date.Today, "yyyy-MM-dd") & " " & TimeOfDay.ToLongTimeString.Trim, 3))
            mysql = mysql & sysUtils.returnStr(myEmpNamField.Trim = "", "", "," & myEmpNamField & "=N" & sysUtils.AddYh(sysUtils.pubEmpNam, 3))
            mysql = mysql & sysUtils.returnStr(myGField.Trim = "", "", "," & myGField & "=N" & sysUtils.AddYh(sysUtils.pubEmpNo, 3))
            mysql = mysql & sysUtils.returnStr(mypicfield.Trim = "", "", "," & mypicfield & "=N" & sysUtils.AddYh(IIf(myhjnam = "Yes", "1", "0"), 3))
            mysql = mysql & sysUtils.returnStr(mypicfield_f.Trim = "", "", "," & mypicfield_f & "=N" & sysUtils.AddYh(mydat, 3))
            mysql = mysql & " where " & myhashTab("MASTKEY").ToString.Trim & "=" & Me.SysNoLabel.Text.Trim
            sysUtils.ExecSQL(mysql, False)
            ' The log row stores the clicked item's text in shtyp and the system number with a "0"
            ' placed before it. The advice text is the agree or disagree prefix followed by the
            ' remark, or a default phrase when the remark is blank.
            mysql = "insert into tbsysevent (bh,shtyp,dat,empno,empnam,eventstr,sysbh,myadvice) values(" & _
                    myhashTab("BH") & ",N'[处理->" & CType(sender, ToolStripMenuItem).Text.Trim & "]',N" & _
                    sysUtils.AddYh(FormatDateTime(Today, DateFormat.GeneralDate).Trim & " " & TimeOfDay.ToLongTimeString.Trim, 3) & "," & _
                    sysUtils.AddYh(sysUtils.pubEmpNo, 3) & ",N" & sysUtils.AddYh(sysUtils.pubEmpNam, 3) & ",N'执行资料的处理操作',0" & _
                    SysNoLabel.Text.Trim & ",N" & _
                    sysUtils.AddYh(IIf(myhjnam.Trim = "Yes", "同意:", "不同意:") & IIf(mydat.Trim = "", "照此执行!", mydat), 3) & ")"
            sysUtils.ExecSQL(mysql, False)
            ' Each on-screen control is updated only when the chosen step has one. It shows the
            ' same time, user and status just written, without reloading the record.
            If Not myksztControl Is Nothing Then
                myKsztControl.Text = Format(Date.Today, "yyyy-MM-dd") & " " & TimeOfDay.ToLongTimeString.Trim
            End If
            If Not myjszhControl Is Nothing Then
                myJszhControl.Text = sysUtils.pubEmpNam
            End If
            If Not mySHR Is Nothing Then
                mySHR.Text = sysUtils.pubEmpNo
            End If
            If Not myjsztControl Is Nothing Then
                myjsztControl.Text = sysUtils.pubStrTmp2
            End If
            ' Runs last, after the update and the log row, passing the step's procedure, the
            ' system number and the number in StrbhControl; its returned text is translated and
            ' shown.
            MsgBox(sysUtils.readValue(sysUtils.ExeCheck(myproc, Me.SysNoLabel.Text.Trim, Me.edtForm.StrbhControl.Text.Trim), sysUtils.ShowTyp))
        End If	'附加处理
    End Sub
#End Region

End Class
