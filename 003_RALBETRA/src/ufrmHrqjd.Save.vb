' Checks, saves and approves a petty-cash loan form. oSavData validates the inputs against the
' year's and the borrower's TBYSMONEY account rows. It then copies the form's boxes into the
' master-table row keyed by lbSysbh, creating the row or editing it in place, and writes the table
' to the database through edtForm.MainAdpt. oChkData later stamps status and signer columns named
' in myhashTab onto that same in-memory row, for each approval level whose name matches. Both
' methods find the row through myhashTab("MASTTAB") and lbSysbh, so oChkData changes nothing until
' a save has put the row into edtForm.Mainds.
Imports System.Drawing.Color
Imports JalsaVio
Imports JalsaVio.sysUtils

Partial Public Class ufrmHrqjd
    Inherits ufrmTabOne

    Friend Overrides Function oSavData() As Boolean
        Dim tDataRow As DataRow
        Dim DjnoExists As Boolean
        ' Looks up the cashier account (HSTYP 'A') for the entered year; an empty result stops the
        ' save below. The year follows a literal 0, so a year of 2024 gives YER=02024, which still
        ' compares as the number 2024; an empty box gives Val 0 and YER=00.
        Dim UseName As String = readValue(getFieldValue("TBYSMONEY", "HSTYP", "WHERE FREOK=0 AND HSTYP='A' AND YER=0" & CLng(Val(Me.txtYER.Text.Trim))), "")


        ' Account type held by this borrower for the same year; an empty EMPID box becomes 0
        ' through Val, so it only matches rows with EMPID 0.
        Dim UseName2 As String = readValue(getFieldValue("TBYSMONEY", "HSTYP", "WHERE FREOK=0 AND EMPID=0" & CLng(Val(Me.txtEMPID.Text.Trim)) & " AND YER=0" & CLng(Val(Me.txtYER.Text.Trim))), "")
        Dim ht As String


        ' Maps the chosen loan category to the account type it needs: fixed-amount loans to B,
        ' temporary loans to C, and any other text to A.
        If txtCFNAM.Text = "定额备用金借款" Then
            ht = "B"
        ElseIf txtCFNAM.Text = "临时备用金借款" Then
            ht = "C"
        Else
            ht = "A"
        End If


        '一、数据有效性检查 
        '进行必要的数据有效性检查，不符合条件的数据拒绝保存

        If Me.txtBH.Text.Trim = "" Or Me.txtGH.Text.Trim = "" Or Me.txtNAM.Text.Trim = "" Then
            MsgBox(readValue("借款人必填，请[选择借款人]！", ShowTyp))
            Return False
        End If

        ' Only an empty box or the exact text 0 is rejected here.
        If Me.txtISJ.Text.Trim = "" Or Me.txtISJ.Text.Trim = "0" Then
            MsgBox(readValue("借款金额不能为0", ShowTyp))
            Return False
        End If

        If Me.txtCFNAM.Text.Trim = "" Then
            MsgBox(readValue("请选择借款单别！", ShowTyp))
            Return False
        End If

        If UseName.Trim = "" Then
            MsgBox(readValue("尚未开通出纳备用金账户,请到[还款结算]模块中开通后再行借款", ShowTyp))
            Return False
        End If

        ' Temporary loans (C) are the only category allowed without an account for the borrower.
        If UseName2.Trim = "" And ht <> "C" Then
            MsgBox(readValue("尚未开通备用金账户,请到[还款结算]模块中开通后再行借款", ShowTyp))
            Return False
        End If



        ' Rejects a category that does not fit the borrower's account type. Example: account B
        ' with category C is a mismatch and shows the B message. With no account and category C,
        ' no branch sets a message, so the save goes on.
        If UseName2.Trim <> ht.Trim Then
            UseName = ""
            If UseName2.Trim = "A" Then
                UseName = "此借款人是出纳备用金账户,借款单别应选择:出纳备用金提款"
            ElseIf UseName2.Trim = "B" Then
                UseName = "此借款人是定额备用金账户,借款单别应选择:定额备用金借款"
            ElseIf ht <> "C" Then
                UseName = "借款单别应选择:临时备用金借款"
            End If

            If UseName <> "" Then
                MsgBox(readValue(UseName, ShowTyp))
                Return False
            End If

        End If

        ' The locals are reused below; UseName now holds the result of the key lookup.
        UseName = ""
        UseName2 = ""
        ht = ""

        '三、数据保存 （状态信息是否保存？）
        tDataRow = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Rows.Find(Me.lbSysbh.Text.Trim)
        ' A found row means this form was saved before, so it is edited in place, not added.
        DjnoExists = (Not tDataRow Is Nothing)	'是否已保存过


        If Not DjnoExists = True Then
            ' For a new form, checks whether the number in edtForm.StrbhControl already exists in
            ' the master table's key column, passed as an N-prefixed literal built with
            ' sysUtils.AddYh.
            UseName = readValue(getFieldValue(myhashTab("MASTTAB").ToString.Trim(), myhashTab("MASTKEYSTR").ToString.Trim(), " where " & myhashTab("MASTKEYSTR").ToString.Trim() & "=N" & sysUtils.AddYh(edtForm.StrbhControl.Text.Trim(), 3)), "")
            If UseName.Trim <> "" Then
                If myhashTab("AUTOBH") = "1" Then
                    ' With auto numbering on, a taken number is replaced by JK, then the first
                    ' four digits of today's yyMMdd (year and month), then edtForm.GetNewNO(4).
                    Me.txtBH.Text = "JK" & Format(Today.Date, "yy-MM-dd").Replace("-", "").Substring(0, 4) & edtForm.GetNewNO(4)
                Else
                    MsgBox(readValue("此编号现在已被占用，请手动将编号上调之后再保存！", ShowTyp), , readValue("提醒", ShowTyp))
                    Return False
                End If
            End If
            ' The new row stays detached until every field is filled; it is added to the table
            ' further down.
            tDataRow = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).NewRow
        Else
            tDataRow.BeginEdit()
        End If


        tDataRow("SYSBH") = Me.lbSysbh.Text.Trim
        tDataRow("YER") = Me.txtYER.Text.Trim
        tDataRow("DAT") = Me.txtDat.Text.Trim
        tDataRow("DJNO") = Me.txtBH.Text.Trim
        tDataRow("GH") = Me.txtGH.Text.Trim
        tDataRow("NAM") = Me.txtNAM.Text.Trim

        ' These numeric columns get 0 when their box is empty, so they never receive an empty
        ' string.
        tDataRow("EMPID") = IIf(Me.txtEMPID.Text.Trim = "", "0", Me.txtEMPID.Text.Trim)

        tDataRow("ZW") = Me.txtZW.Text.Trim
        tDataRow("NR") = Me.txtNR.Text.Trim
        tDataRow("JG") = Me.txtKSRQ.Text.Trim
        tDataRow("GG") = Me.txtJSRQ.Text.Trim
        tDataRow("DG") = IIf(Me.txtNJTS.Text.Trim = "", "0", Me.txtNJTS.Text.Trim)
        tDataRow("FK") = IIf(Me.txtHour.Text.Trim = "", "0", Me.txtHour.Text.Trim)
        tDataRow("JE") = IIf(Me.txtDay.Text.Trim = "", "0", Me.txtDay.Text.Trim)
        tDataRow("KC") = Me.txtJTGJ.Text.Trim
        tDataRow("KC1") = IIf(Me.txtJTBZ.Text.Trim = "", "0", Me.txtJTBZ.Text.Trim)
        tDataRow("KC2") = IIf(Me.txtTXBZ.Text.Trim = "", "0", Me.txtTXBZ.Text.Trim)
        ' CFGH is always stored as 0, whatever the form shows.
        tDataRow("CFGH") = "0"
        tDataRow("CFNAM") = Me.txtCFNAM.Text.Trim
        tDataRow("CRTGH") = Me.TextBox38.Text.Trim
        tDataRow("CRTNAM") = Me.TextBox37.Text.Trim
        tDataRow("CRTDAT") = Me.TextBox36.Text.Trim
        tDataRow("SHGH") = Me.txtSHGH.Text.Trim
        tDataRow("SHNAM") = Me.txtSHNAM.Text.Trim
        tDataRow("SHDAT") = Me.txtSHDAT.Text.Trim

        tDataRow("LDGH") = Me.txtLDGH.Text.Trim
        tDataRow("LDNAM") = Me.txtLDNAM.Text.Trim
        tDataRow("LDDAT") = Me.txtLDDAT.Text.Trim


        tDataRow("QRGH") = Me.txtQRGH.Text.Trim
        tDataRow("QRNAM") = Me.txtQRNAM.Text.Trim
        tDataRow("QRDAT") = Me.txtQRDAT.Text.Trim

        tDataRow("MEMO") = Me.txtMemo.Text.Trim
        tDataRow("FKLB") = Me.cmbFKLB.Text.Trim
        tDataRow("ISJ") = IIf(Me.txtISJ.Text.Trim = "", "0", Me.txtISJ.Text.Trim)
        tDataRow("QT") = Me.txtQT.Text.Trim
        tDataRow("BM") = Me.txtBM.Text.Trim
        tDataRow("BMH") = IIf(Me.txtBMH.Text.Trim = "", "0", Me.txtBMH.Text.Trim)

        ' LEFTDAY is always reset to 0 on each save.
        tDataRow("LEFTDAY") = "0"

        If Not DjnoExists = True Then
            edtForm.Mainds.Tables(myhashTab("MASTTAB")).Rows.Add(tDataRow)
        Else
            tDataRow.EndEdit()
        End If

        ' Writes the added or edited row to the database. AcceptChanges then marks it unchanged,
        ' so a later save sends it as an update, not a second insert.
        edtForm.MainAdpt.Update(edtForm.Mainds, myhashTab("MASTTAB"))	'保存主表
        edtForm.Mainds.Tables(myhashTab("MASTTAB")).AcceptChanges()

        '1.4 主表保存结束
        Me.dgvView.Refresh()
        Me.dgvView.Update()
        Return True
    End Function	'保存数据函数结束
    

    ''' <summary>
    ''' Stamps approval results onto the saved master row for each level whose name equals
    ''' chkFlagNam. It changes only the in-memory row and writes nothing to the database. It returns
    ''' True on every path.
    ''' </summary>
    Friend Overrides Function oChkData(ByVal grdRow As DataGridViewRow, _
                                         ByVal chkFlag As String, _
                                         Optional ByVal chkFlagNam As String = "") As Boolean
        Dim tMainDataRow As DataRow               '主表数据行
        '一、数据检查
        tMainDataRow = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Rows.Find(Me.lbSysbh.Text.Trim)
        ' Without a saved row or a level name there is nothing to stamp, and the row is left as it
        ' is.
        If tMainDataRow Is Nothing Or sysUtils.readValue(chkFlagNam, "") = "" Then Return True

        '二、根据核决层次进行处理
        If myhashTab("HJ1_INSSTAFIED").ToString <> "" And _
            myhashTab("HJ1_JSZT").ToString <> "" And _
            sysUtils.readValue(myhashTab("HJ1_HJNAM"), "") = chkFlagNam Then

            ' A level is applied only when its status field, status value and level name are all
            ' set and the name matches chkFlagNam. Its signature column, if named and present in
            ' the table, is set to True.
            If sysUtils.readValue(myhashTab("HJ1_PIC"), "").Trim() <> "" And _
               edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Columns.Contains(sysUtils.readValue(myhashTab("HJ1_PIC"), "")) = True Then	'签名字段赋值
                tMainDataRow(sysUtils.readValue(myhashTab("HJ1_PIC"), "")) = True
            End If

            If edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Columns.Contains(sysUtils.readValue(myhashTab("HJ1_INSSTAFIED"), "")) Then
                ' The status column receives the level's configured status value, but only if the
                ' table has that column.
                tMainDataRow(sysUtils.readValue(myhashTab("HJ1_INSSTAFIED"), "")) = sysUtils.readValue(myhashTab("HJ1_JSZT"), "")
            End If

            ' Only level 1 also records the current user's number and name and a timestamp, each
            ' into the column named for it when that name is set.
            If sysUtils.readValue(myhashTab("HJ1_INSGHFIED"), "") <> "" Then
                tMainDataRow(sysUtils.readValue(myhashTab("HJ1_INSGHFIED"), "")) = sysUtils.pubEmpNo
            End If

            If sysUtils.readValue(myhashTab("HJ1_INSNAMFIED"), "") <> "" Then
                tMainDataRow(sysUtils.readValue(myhashTab("HJ1_INSNAMFIED"), "")) = sysUtils.pubEmpNam
            End If

            If sysUtils.readValue(myhashTab("HJ1_INSDATFIED"), "") <> "" Then
                ' The timestamp is the date as yyyy-MM-dd, a space, then the long time string.
                tMainDataRow(sysUtils.readValue(myhashTab("HJ1_INSDATFIED"), "")) = Format(Date.Today, "yyyy-MM-dd") & " " & TimeOfDay.ToLongTimeString.Trim
            End If
        End If

        ' Level 2 repeats only level 1's signature and status steps. If several levels share a
        ' name, each matching level is applied in order 1, 2, 3, so a later level's value replaces
        ' an earlier one's when they use the same status column.
        If myhashTab("HJ2_INSSTAFIED").ToString <> "" And _
            myhashTab("HJ2_JSZT").ToString <> "" And _
            sysUtils.readValue(myhashTab("HJ2_HJNAM"), "") = chkFlagNam Then

            If sysUtils.readValue(myhashTab("HJ2_PIC"), "").Trim() <> "" And _
               edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Columns.Contains(sysUtils.readValue(myhashTab("HJ2_PIC"), "")) = True Then	'签名字段赋值
                tMainDataRow(sysUtils.readValue(myhashTab("HJ2_PIC"), "")) = True
            End If

            If edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Columns.Contains(sysUtils.readValue(myhashTab("HJ2_INSSTAFIED"), "")) Then
                tMainDataRow(sysUtils.readValue(myhashTab("HJ2_INSSTAFIED"), "")) = sysUtils.readValue(myhashTab("HJ2_JSZT"), "")
            End If
        End If

        ' Level 3 follows the same rules as level 2.
        If myhashTab("HJ3_INSSTAFIED").ToString <> "" And _
            myhashTab("HJ3_JSZT").ToString <> "" And _
            sysUtils.readValue(myhashTab("HJ3_HJNAM"), "") = chkFlagNam Then

            If sysUtils.readValue(myhashTab("HJ3_PIC"), "").Trim() <> "" And _
               edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Columns.Contains(sysUtils.readValue(myhashTab("HJ3_PIC"), "")) = True Then	'签名字段赋值
                tMainDataRow(sysUtils.readValue(myhashTab("HJ3_PIC"), "")) = True
            End If

            If edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Columns.Contains(sysUtils.readValue(myhashTab("HJ3_INSSTAFIED"), "")) Then
                tMainDataRow(sysUtils.readValue(myhashTab("HJ3_INSSTAFIED"), "")) = sysUtils.readValue(myhashTab("HJ3_JSZT"), "")
            End If
        End If
        Return True
    End Function

End Class
