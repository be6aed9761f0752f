Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports system.Data
Imports SqlOleDb
Imports JalsaVio
Partial Public Class ufrmFindOne
    Inherits JalsaVio.ufrmCommon

    ''' <summary>
    ''' Reverses the last approval step for one of four approval levels, chosen by the menu item's
    ''' Tag: E uses the HJ1 settings, F uses HJ2, G uses HJ3 and H uses HJ4. Any other Tag leaves
    ''' without changes. For the chosen level it checks the record, resets its status, clears the
    ''' approver fields, logs the event and then runs that level's procedure.
    ''' </summary>
    Private Sub EHandlerSH2(ByVal sender As Object, ByVal e As EventArgs)
        Dim strTmp1 As String = ""
        Dim strTmp2 As String = ""
        Dim strTmp3 As String = ""
        Dim strTmp4 As String = ""
        Dim strTmp5 As String = ""
        Dim strTmp6 As String = ""
        Dim strTmp7 As String = ""
        Dim strTmp8 As String = ""
        Dim strTmp9 As String = ""
        Dim conTmp1, conTmp2, conTmp4, conTmp5 As Control
        ' strTmp1 first holds the Tag and is then reused for the status column name. A sender that
        ' is not a ToolStripMenuItem makes DirectCast throw.
        strTmp1 = DirectCast(sender, ToolStripMenuItem).Tag.ToString.Trim
        If strTmp1 = "E" Then
            ' pubStrTmp1 is the level's start status. It is used in the UPDATE and again when
            ' refreshing the status control. tmsFindFirst_Click, btnFind_Click and GridMouseUp
            ' overwrite this shared field too.
            sysUtils.pubStrTmp1 = myhashTab("HJ1_KSZT").ToString.Trim
            sysUtils.pubStrTmp2 = myhashTab("HJ1_JSZT").ToString.Trim
            strTmp1 = myhashTab("HJ1_INSSTAFIED").ToString.Trim
            strTmp2 = myhashTab("HJ1_COND_F").ToString.Trim
            strTmp4 = myhashTab("HJ1_INSNAMFIED").ToString.Trim
            strTmp5 = myhashTab("HJ1_INSGHFIED").ToString.Trim
            strTmp3 = myhashTab("HJ1_INSDATFIED").ToString.Trim
            strTmp6 = myhashTab("HJ1_PROC_F").ToString.Trim
            strTmp7 = myhashTab("HJ1_PIC").ToString.Trim
            strTmp8 = myhashTab("HJ1_PIC_F").ToString.Trim
            conTmp5 = edtForm.HJ1_Stat
            conTmp1 = edtForm.HJ1_Date
            conTmp2 = edtForm.HJ1_User
            conTmp4 = edtForm.HJ1_GH
        ElseIf strTmp1 = "F" Then
            sysUtils.pubStrTmp1 = myhashTab("HJ2_KSZT").ToString.Trim
            sysUtils.pubStrTmp2 = myhashTab("HJ2_JSZT").ToString.Trim
            strTmp1 = myhashTab("HJ2_INSSTAFIED").ToString.Trim
            strTmp2 = myhashTab("HJ2_COND_F").ToString.Trim
            strTmp5 = myhashTab("HJ2_INSGHFIED").ToString.Trim
            strTmp4 = myhashTab("HJ2_INSNAMFIED").ToString.Trim
            strTmp3 = myhashTab("HJ2_INSDATFIED").ToString.Trim
            strTmp6 = myhashTab("HJ2_PROC_F").ToString.Trim
            strTmp7 = myhashTab("HJ2_PIC").ToString.Trim
            strTmp8 = myhashTab("HJ2_PIC_F").ToString.Trim
            conTmp5 = edtForm.HJ2_Stat
            conTmp1 = edtForm.HJ2_Date
            conTmp2 = edtForm.HJ2_User
            conTmp4 = edtForm.HJ2_GH
        ElseIf strTmp1 = "G" Then
            sysUtils.pubStrTmp1 = myhashTab("HJ3_KSZT").ToString.Trim
            sysUtils.pubStrTmp2 = myhashTab("HJ3_JSZT").ToString.Trim
            strTmp1 = myhashTab("HJ3_INSSTAFIED").ToString.Trim
            strTmp2 = myhashTab("HJ3_COND_F").ToString.Trim
            strTmp5 = myhashTab("HJ3_INSGHFIED").ToString.Trim
            strTmp4 = myhashTab("HJ3_INSNAMFIED").ToString.Trim
            strTmp3 = myhashTab("HJ3_INSDATFIED").ToString.Trim
            strTmp6 = myhashTab("HJ3_PROC_F").ToString.Trim
            strTmp7 = myhashTab("HJ3_PIC").ToString.Trim
            strTmp8 = myhashTab("HJ3_PIC_F").ToString.Trim
            conTmp5 = edtForm.HJ3_Stat
            conTmp1 = edtForm.HJ3_Date
            conTmp2 = edtForm.HJ3_User
            conTmp4 = edtForm.HJ3_GH
        ElseIf strTmp1 = "H" Then
            sysUtils.pubStrTmp1 = myhashTab("HJ4_KSZT").ToString.Trim
            sysUtils.pubStrTmp2 = myhashTab("HJ4_JSZT").ToString.Trim
            strTmp1 = myhashTab("HJ4_INSSTAFIED").ToString.Trim
            strTmp2 = myhashTab("HJ4_COND_F").ToString.Trim
            strTmp5 = myhashTab("HJ4_INSGHFIED").ToString.Trim
            strTmp4 = myhashTab("HJ4_INSNAMFIED").ToString.Trim
            strTmp3 = myhashTab("HJ4_INSDATFIED").ToString.Trim
            strTmp6 = myhashTab("HJ4_PROC_F").ToString.Trim
            strTmp7 = myhashTab("HJ4_PIC").ToString.Trim
            strTmp8 = myhashTab("HJ4_PIC_F").ToString.Trim
            conTmp5 = edtForm.HJ4_Stat
            conTmp1 = edtForm.HJ4_Date
            conTmp2 = edtForm.HJ4_User
            conTmp4 = edtForm.HJ4_GH
        Else
            Exit Sub
        End If
        strTmp9 = ""
        ' Checks that the record exists and meets the level's COND_F condition. For example, label
        ' 105 with COND_F stat='B' gives " where (SYSBH=105)  and stat='B'". An empty COND_F
        ' checks only SYSBH.
        strTmp9 = sysUtils.getFieldValue(myhashTab("MASTTAB").ToString.Trim, _
            "sysbh", " where (SYSBH=" & SysNoLabel.Text.Trim & ") " & _
            sysUtils.returnStr(strTmp2.Trim = "", "", " and " & strTmp2.Trim))

        ' An empty result means the record is missing or fails the condition, so nothing is
        ' written.
        If strTmp9.ToString.Trim = "" Then
            MsgBox(sysUtils.readValue("处理未能执行！", sysUtils.ShowTyp))
            Exit Sub
        End If
        ' The status column goes back to the start status as an N-prefixed literal.
        strTmp9 = "update " & myhashTab("MASTTAB").ToString.Trim & " set " & strTmp1 & _
            "=N" & sysUtils.AddYh(sysUtils.pubStrTmp1, 0)
        ' Each optional column is set to an empty string only when its name is configured. An
        ' empty name in myhashTab leaves it out of the SET list.
        strTmp9 = strTmp9 & sysUtils.returnStr(strTmp5.Trim = "", "", "," & _
            strTmp5 & "='' ") & sysUtils.returnStr(strTmp3.Trim = "", "", "," & _
            strTmp3 & "='' ") & sysUtils.returnStr(strTmp4.Trim = "", "", "," & _
            strTmp4 & "=''")
        ' The PIC column is set to 3 and the PIC_F column is emptied, each only when configured.
        strTmp9 = strTmp9 & sysUtils.returnStr(strTmp7.Trim = "", "", "," & _
            strTmp7 & "=3")
        strTmp9 = strTmp9 & sysUtils.returnStr(strTmp8.Trim = "", "", "," & _
        strTmp8 & "=''")
        ' The UPDATE matches on MASTKEY, while the check above matched on SYSBH. Both take the
        ' label's text.
        strTmp9 = strTmp9 & " where " & myhashTab("MASTKEY").ToString.Trim & "=" & _
            SysNoLabel.Text.Trim

        Call sysUtils.ExecSQL(strTmp9, False, Nothing, True, Nothing)
        ' The log row records the menu item's text, today's date with the current time, the
        ' employee's number and name, and the record number. It is written after the UPDATE.
        Call sysUtils.ExecSQL("insert into tbsysevent (bh,shtyp,dat,empno,empnam,eventstr,sysbh,myadvice) " & _
            "values(" & myhashTab("BH") & "," & "N'[反处理->" & DirectCast(sender, ToolStripMenuItem).Text.Trim & _
            "]',N" & sysUtils.AddYh(FormatDateTime(Today, DateFormat.GeneralDate).Trim & " " & _
            TimeOfDay.ToLongTimeString.Trim, 3) & "," & sysUtils.AddYh(sysUtils.pubEmpNo, 3) & _
            ",N" & sysUtils.AddYh(sysUtils.pubEmpNam, 3) & ",N'执行本笔资料的反处理操作'," & _
            SysNoLabel.Text.Trim & ",N'撤消前一次处理')", False, Nothing, True, Nothing)
        ' Clears the on-screen date, user and number so the form matches the emptied columns. The
        ' status box gets the start status. A level missing from the edit form leaves its control
        ' as Nothing, and that control is skipped.
        If conTmp1 IsNot Nothing Then conTmp1.Text = ""
        If conTmp2 IsNot Nothing Then conTmp2.Text = ""
        If conTmp4 IsNot Nothing Then conTmp4.Text = ""
        If conTmp5 IsNot Nothing Then conTmp5.Text = sysUtils.pubStrTmp1
        ' ExeCheck receives the level's PROC_F, the record number and the edit form's number box.
        ' Its result passes through readValue and is shown to the user.
        MsgBox(sysUtils.readValue(sysUtils.ExeCheck(strTmp6, SysNoLabel.Text.Trim, edtForm.StrbhControl.Text.Trim, ""), _
            sysUtils.ShowTyp))
    End Sub

    ''' <summary>
    ''' Reloads the grid from MGRDTAB using Mainsel, or all columns when Mainsel is empty, filtered
    ''' by Firstwhe and Limitwhe. The rows are filled into the dataset table named by MASTTAB.
    ''' </summary>
    Private Sub tmsFindFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmsFindFirst.Click
        sysUtils.pubStrTmp1 = "select " & sysUtils.returnStr(edtForm.Mainsel.Trim = "", "*", edtForm.Mainsel.Trim) & _
                          " from " & myhashTab("MGRDTAB") & _
                          " where (1=1) "
        sysUtils.pubStrTmp1 = sysUtils.pubStrTmp1 & sysUtils.returnStr(edtForm.Firstwhe = "", "", _
                              " and " & edtForm.Firstwhe)
        sysUtils.pubStrTmp1 = sysUtils.pubStrTmp1 & sysUtils.returnStr(edtForm.Limitwhe = "", "", _
                              " and " & edtForm.Limitwhe)
        ' Replace is case-sensitive, so both the @EmpNo and @EmpNO spellings are handled and other
        ' casings stay as written. For example, empno='@EmpNo' with pubEmpNo A01 becomes
        ' empno='A01'.
        sysUtils.pubStrTmp1 = sysUtils.pubStrTmp1.Replace("@EmpNo", sysUtils.pubEmpNo)
        sysUtils.pubStrTmp1 = sysUtils.pubStrTmp1.Replace("@EmpNO", sysUtils.pubEmpNo)
        sysUtils.pubStrTmp1 = sysUtils.pubStrTmp1.Replace("@EmpNam", sysUtils.pubEmpNam)
        sysUtils.pubStrTmp1 = sysUtils.pubStrTmp1.Replace("@DepNo", sysUtils.pubDepNo)
        sysUtils.pubStrTmp1 = sysUtils.pubStrTmp1.Replace("@DepNam", sysUtils.pubDepNam)
        sysUtils.pubStrTmp1 = sysUtils.pubStrTmp1.Replace("@DepId", sysUtils.pubDepId)

        edtForm.MainAdpt.SelectCommand.CommandText = sysUtils.pubStrTmp1
        ' Clearing first makes the table hold only this query's rows instead of adding to the old
        ' ones.
        edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
        edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
    End Sub

    ''' <summary>
    ''' Searches through a subquery. The grid rows are those whose key appears in SEARCHTABNAM's
    ''' CODENAM column, filtered by Limitwhe and Buildwhe. No @ placeholders are replaced here.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        If Not Me.oInitData() Then Exit Sub
        sysUtils.pubStrTmp1 = "select " & sysUtils.returnStr(edtForm.Mainsel.Trim = "", "*", edtForm.Mainsel.Trim) & _
        " from " & myhashTab("MGRDTAB")
        sysUtils.pubStrTmp2 = " where (1=1) "
        sysUtils.pubStrTmp2 = sysUtils.pubStrTmp2 & sysUtils.returnStr(edtForm.Limitwhe = "", "", _
                            " and " & edtForm.Limitwhe)
        sysUtils.pubStrTmp2 = sysUtils.pubStrTmp2 & sysUtils.returnStr(edtForm.Buildwhe.ToString.Trim = "", "", _
             " and (" & edtForm.Buildwhe.ToString.Trim & ")")

        ' An empty MASTKEY falls back to sysbh. For example, with MASTKEY sysbh, CODENAM sysbh,
        ' SEARCHTABNAM v_x, an empty Limitwhe and Buildwhe nam like '%a%', the result is " where
        ' (1=1) and sysbh in (select sysbh from v_x where (1=1)  and (nam like '%a%'))".
        sysUtils.pubStrTmp2 = IIf(myhashTab("MASTKEY").ToString.Trim = "", " where (1=1) and " & "sysbh", _
         " where (1=1) and " & IIf(myhashTab("MASTKEY").ToString.Trim = "", "sysbh", myhashTab("MASTKEY").ToString.Trim)) & _
             " in " & _
             "(select " & myhashTab("CODENAM") & " from " & _
             myhashTab("SEARCHTABNAM") & _
             sysUtils.pubStrTmp2 & ")"
        ' Buildord is appended last, so it must be empty or an ORDER BY clause.
        edtForm.MainAdpt.SelectCommand.CommandText = sysUtils.pubStrTmp1 & sysUtils.pubStrTmp2 & _
                      edtForm.Buildord

        edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
        ' When ISBILL is T, the table is cleared but not refilled, so the grid stays empty.
        If myhashTab("ISBILL") <> "T" Then edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
        ' With chkFormat checked, rows and columns are sized to their contents after loading.
        If chkFormat.Checked Then
            ResultGrid.AutoResizeRows()
            ResultGrid.AutoResizeColumns()
        End If
    End Sub

    Private Sub ExceptShowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSavlist.Click
        ' Writes grid edits back through MainAdpt for the MASTTAB table, except when ISBILL is T.
        If myhashTab("ISBILL") <> "T" Then edtForm.MainAdpt.Update(edtForm.Mainds, myhashTab("MASTTAB"))
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' The KeyEventArgs is passed on as the EventArgs.
            btnFind_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Acts only on a middle click. Both shared values are set just before dgvMouseUp is called.
    ''' </summary>
    Protected Friend Sub GridMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            ' The value is NoTrant unless the employee's pubEmpTrant or the form's T22 setting is
            ' 1, in which case it is empty.
            sysUtils.pubStrTmp1 = IIf(Not (sysUtils.pubEmpTrant = "1" Or myhashTab("T22") = "1"), "NoTrant", "")
            sysUtils.pubStrTmp2 = myhashTab("MGRDTAB")
            Call dgvMouseUp(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Shows the signature picture for the staff number typed into one of the four level number
    ''' boxes. The sender's name picks the box and its picture box. If several names match, the last
    ''' one wins. A sender that is not a TextBox makes DirectCast throw.
    ''' </summary>
    Private Sub PHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim picTmp As PictureBox
        Dim strTmp1 As String = ""
        If edtForm.HJ1_GH IsNot Nothing Then
            If DirectCast(sender, TextBox).Name = edtForm.HJ1_GH.Name Then
                strTmp1 = edtForm.HJ1_GH.Text.Trim
                picTmp = picSign1
            End If
        End If
        If edtForm.HJ2_GH IsNot Nothing Then
            If DirectCast(sender, TextBox).Name = edtForm.HJ2_GH.Name Then
                strTmp1 = edtForm.HJ2_GH.Text.Trim
                picTmp = picSign2
            End If
        End If
        If edtForm.HJ3_GH IsNot Nothing Then
            If DirectCast(sender, TextBox).Name = edtForm.HJ3_GH.Name Then
                strTmp1 = edtForm.HJ3_GH.Text.Trim
                picTmp = picSign3
            End If
        End If
        If edtForm.HJ4_GH IsNot Nothing Then
            If DirectCast(sender, TextBox).Name = edtForm.HJ4_GH.Name Then
                strTmp1 = edtForm.HJ4_GH.Text.Trim
                picTmp = picSign4
            End If
        End If
        ' A sender matching none of the four boxes leaves picTmp as Nothing, and nothing changes.
        If picTmp Is Nothing Then Exit Sub
        ' An empty number clears the picture and does not query t_cusfiles.
        If strTmp1.Trim = "" Then
            picTmp.Image = Nothing
            Exit Sub
        End If
        Try
            ' Clearing before the load, and again in Catch, keeps a failed load from leaving the
            ' previous person's signature on screen.
            picTmp.Image = Nothing
            sysUtils.showPicout(picTmp, "t_cusfiles", "files", "cus", strTmp1.Trim)
        Catch ex As Exception
            picTmp.Image = Nothing
        End Try
    End Sub
End Class
