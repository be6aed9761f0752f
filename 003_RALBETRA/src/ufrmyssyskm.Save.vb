' Saves one record of the tbyssyskm tree from the form's controls into the master table, then
' stamps its settings onto the non-deleted detail rows of DETTAB1 and the record number onto those
' of DETTAB2. The record's depth comes from its parent's TMP5, found through txtEXP3, and the
' PX1-PX5 codes and PXID1-PXID5 record numbers of its chain are rebuilt by walking each ancestor's
' EXP1 and EXP3 in the database. The master table is written and accepted before the two detail
' adapters run, and SysbhClick reloads the form after both success and failure.
Imports JalsaVio
Imports System.Data.SqlClient
Partial Public Class ufrmyssyskm
    Inherits ufrmTabOne

    Friend Overrides Function oSavData() As Boolean
        Dim recexist As Boolean, bh As Integer, bh1 As Integer = 0, bh2 As Integer = 0, bh3 As Integer = 0, bh4 As Integer = 0, bh5 As Integer = 0, men As String = ""
        Dim maxrate As String
        Dim curernam As String
        Dim etmp5 As String = ""
        Dim dvRow As DataRow
        Dim t1 As String = "", t11 As String = ""
        Dim px1 As String = "", px2 As String = "", px3 As String = "", px4 As String = "", px5 As String = ""

        ' Totals DAT02 over the DETTAB1 rows first, so the master's DAT02 and DAT04 set below
        ' carry the sum of the detail lines, not a hand-typed figure.
        txtDAT02.Text = sysUtils.readValue(edtForm.Mainds.Tables(myhashTab("DETTAB1")).Compute("sum(DAT02)", ""), "")

        ' t1 and t11 are the valstr values of the two tbcwparam parameters; they feed both DWRATE
        ' and YER.
        t1 = sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", "where namstr='ysnownian'"), "")
        t11 = sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", "where namstr='ysnowyue'"), "")

            ' With HSWB "J", t11 is banded into a quarter digit appended to t1, so t1 "24" with
            ' t11 "7" gives "243". With "Y" the t11 text itself is appended ("247"). Any other
            ' HSWB, or t11 above 12, leaves just t1. Spaces are stripped because the result goes
            ' through CInt below.
            If cmbHSWB.Text = "J" And Int(t11) <= 3 Then
                maxrate = (t1 & "1").Replace(" ", "")
            ElseIf cmbHSWB.Text = "J" And Int(t11) <= 6 Then
                maxrate = (t1 & "2").Replace(" ", "")
            ElseIf cmbHSWB.Text = "J" And Int(t11) <= 9 Then
                maxrate = (t1 & "3").Replace(" ", "")
            ElseIf cmbHSWB.Text = "J" And Int(t11) <= 12 Then
                maxrate = (t1 & "4").Replace(" ", "")
            ElseIf cmbHSWB.Text = "Y" And Int(t11) <= 12 Then
                maxrate = (t1 & t11).Replace(" ", "")
            Else
                maxrate = (t1)
            End If

        ' An empty or "0" parent number marks a top-level record: depth 0 and no inherited memo
        ' prefix.
        If txtEXP3.Text = "" Or txtEXP3.Text = "0" Then
            bh = 0
            men = ""
        Else
            Dim parentSysbh As Long = 0
            Long.TryParse(txtEXP3.Text.Trim, parentSysbh)
            ' The depth is one more than the parent's stored TMP5. A NULL TMP5 reads as 0 through
            ' isnull, so its child gets depth 1. Only a lookup returning nothing gives 0.
            etmp5 = sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "isnull(tmp5,0)", " where sysbh=" & parentSysbh.ToString()), "")
            bh = If(etmp5 = "", 0, CInt(etmp5) + 1)

            ' The parent's MEMO becomes the prefix of this record's MEMO, so the path of names
            ' grows one level per generation.
            curernam = sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "memo", " where sysbh=" & parentSysbh.ToString()), "")
            men = IIf(curernam = "", "", curernam)
        End If
        ' Slot depth+1 of PX/PXID holds this record's own code and number, and slot depth holds
        ' the parent's from txtEXP1/txtEXP3. For a depth above 4 no branch matches, so every PX
        ' stays empty and every PXID stays 0.
        If bh = 0 Then
            px1 = txtKMBH.Text.Trim
            bh1 = lbSysbh.Text.Trim
        ElseIf bh = 1 Then
            px1 = txtEXP1.Text.Trim
            px2 = txtKMBH.Text.Trim
            bh1 = txtEXP3.Text.Trim
            bh2 = lbSysbh.Text.Trim
        ElseIf bh = 2 Then
            px2 = txtEXP1.Text.Trim
            ' Each higher ancestor is found by reading EXP1 (code) and EXP3 (number) of the row
            ' whose KMBH equals the code one level down. The walk therefore needs every ancestor's
            ' row already saved with those columns filled.
            px1 = sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP1", "where kmbh=" & sysUtils.AddYh(px2.Trim, 3)), "")
            px3 = txtKMBH.Text.Trim
            bh2 = txtEXP3.Text.Trim
            bh1 = CInt(sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP3", "where kmbh=" & sysUtils.AddYh(px2.Trim, 3)), ""))
            bh3 = lbSysbh.Text.Trim
        ElseIf bh = 3 Then
            px3 = txtEXP1.Text.Trim
            px2 = sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP1", "where kmbh=" & sysUtils.AddYh(px3.Trim, 3)), "")
            px1 = sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP1", "where kmbh=" & sysUtils.AddYh(px2.Trim, 3)), "")
            px4 = txtKMBH.Text.Trim
            bh3 = txtEXP3.Text.Trim
            bh2 = CInt(sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP3", "where kmbh=" & sysUtils.AddYh(px3.Trim, 3)), ""))
            bh1 = CInt(sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP3", "where kmbh=" & sysUtils.AddYh(px2.Trim, 3)), ""))
            bh4 = lbSysbh.Text.Trim
        ElseIf bh = 4 Then
            px4 = txtEXP1.Text.Trim
            px3 = sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP1", "where kmbh=" & sysUtils.AddYh(px4.Trim, 3)), "")
            px2 = sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP1", "where kmbh=" & sysUtils.AddYh(px3.Trim, 3)), "")
            px1 = sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP1", "where kmbh=" & sysUtils.AddYh(px2.Trim, 3)), "")
            px5 = txtKMBH.Text.Trim
            bh4 = txtEXP3.Text.Trim
            bh3 = CInt(sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP3", "where kmbh=" & sysUtils.AddYh(px4.Trim, 3)), ""))
            bh2 = CInt(sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP3", "where kmbh=" & sysUtils.AddYh(px3.Trim, 3)), ""))
            bh1 = CInt(sysUtils.readValue(sysUtils.getFieldValue("tbyssyskm", "EXP3", "where kmbh=" & sysUtils.AddYh(px2.Trim, 3)), ""))
            bh5 = lbSysbh.Text.Trim
        End If
        ' check if a record exists for this group self code
        Dim drexist As DataRow = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Rows.Find(lbSysbh.Text.Trim)
        ' recexist decides between adding a new row and editing in place, and below it decides
        ' whether the DAT11-TXT05N columns are kept or reset.
        recexist = Not (drexist Is Nothing)
        If Not recexist Then
            ' The four required selections are checked only for a new record; an edit saves
            ' whatever the controls hold.
            If cmbYEFX.Text = "" Or cmbTYPNAM.Text = "" Or txtKMMC.Text = "" Or cmbHSWBMC.Text = "" Then
                MsgBox(sysUtils.readValue("预算科目名称是必填项目!", sysUtils.ShowTyp))
                oSavData = False
                Exit Function
            End If
            ' NewRow only creates the row; it joins the table at Rows.Add after all columns are
            ' filled.
            drexist = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).NewRow()
        Else
            drexist.BeginEdit()
        End If

        drexist("SYSBH") = lbSysbh.Text.Trim
        drexist("TYPID") = txtTYPID.Text.Trim
        drexist("TYPBH") = txtTYPBH.Text.Trim
        drexist("TYPNAM") = cmbTYPNAM.Text.Trim
        drexist("KMBH") = txtKMBH.Text.Trim
        drexist("EASYCODE") = txtEASYCODE.Text.Trim
        drexist("KMMC") = txtKMMC.Text.Trim
        drexist("YEFX") = cmbYEFX.Text.Trim
        drexist("JDBH") = cmbJDBH.Text.Trim
        drexist("HSWB") = cmbHSWB.Text.Trim
        drexist("HSWBMC") = cmbHSWBMC.Text.Trim
        drexist("ISQMTH") = chkISQMTH.Checked
        drexist("ISWLHS") = True
        drexist("ISSJHS") = chkISSJHS.Checked
        drexist("ISXJKM") = chkISXJKM.Checked
        drexist("ISYHKM") = chkISYHKM.Checked
        drexist("ISRJZ") = chkISRJZ.Checked
        drexist("ISDJXJ") = chkISDJXJ.Checked
        drexist("DWZ") = cmbDWZ.Text.Trim
        drexist("DWZDW") = txtDWZDW.Text.Trim
        ' DWRATE stores the maxrate string as an integer, so "243" is saved as 243.
        drexist("DWRATE") = CInt(maxrate)
        drexist("ISKHWL") = chkISKHWL.Checked
        drexist("ISGYSWL") = chkISGYSWL.Checked
        drexist("ISBMWL") = chkISBMWL.Checked
        drexist("ISRYWL") = chkISRYWL.Checked
        drexist("ISWLWL") = chkISWLWL.Checked
        drexist("ISCKWL") = chkISCKWL.Checked
        drexist("ISXJLL") = chkISXJLL.Checked
        drexist("QTHSXM") = cmbQTHSXM.Text.Trim
        ' The parent's memo and this name are joined with "_": parent memo "A_B" and name "C" give
        ' "A_B_C". A top-level record gets just "C".
        drexist("MEMO") = IIf(men = "", "", men & "_") & txtKMMC.Text.Trim


        ' YER is the plain concatenation of the two parameters, without the quarter banding used
        ' for DWRATE.
        drexist("YER") = t1 & t11
            ' Empty amount boxes are saved as "0", so these columns never get an empty string.
            drexist("DAT01") = IIf(txtDAT01.Text = "", "0", txtDAT01.Text.Trim)
            drexist("DAT02") = IIf(txtDAT02.Text = "", "0", txtDAT02.Text.Trim)
            drexist("DAT03") = IIf(txtDAT01.Text = "", "0", txtDAT01.Text.Trim)
            drexist("DAT04") = IIf(txtDAT02.Text = "", "0", txtDAT02.Text.Trim)
            drexist("DAT05") = IIf(txtDAT05.Text = "", "0", txtDAT05.Text.Trim)
            drexist("DAT06") = IIf(txtDAT05.Text = "", "0", txtDAT05.Text.Trim)

            ' These accumulated columns are left unchanged on an edit and start at 0 on a new
            ' record, so saving the form never overwrites them.
            drexist("DAT11") = IIf(recexist, drexist("DAT11"), 0)
            drexist("DAT12") = IIf(recexist, drexist("DAT12"), 0)
            drexist("DAT13") = IIf(recexist, drexist("DAT13"), 0)
            drexist("DAT14") = IIf(recexist, drexist("DAT14"), 0)
            drexist("DAT15") = IIf(recexist, drexist("DAT15"), 0)
            drexist("DAT16") = IIf(recexist, drexist("DAT16"), 0)

            drexist("DAT21") = IIf(recexist, drexist("DAT21"), 0)
            drexist("DAT22") = IIf(recexist, drexist("DAT22"), 0)
            drexist("DAT23") = IIf(recexist, drexist("DAT23"), 0)
            drexist("DAT24") = IIf(recexist, drexist("DAT24"), 0)
            drexist("DAT25") = IIf(recexist, drexist("DAT25"), 0)
            drexist("DAT26") = IIf(recexist, drexist("DAT26"), 0)
            drexist("DAT31") = IIf(recexist, drexist("DAT31"), 0)
            drexist("DAT32") = IIf(recexist, drexist("DAT32"), 0)
            drexist("DAT33") = IIf(recexist, drexist("DAT33"), 0)
            drexist("DAT34") = IIf(recexist, drexist("DAT34"), 0)
            drexist("DAT35") = IIf(recexist, drexist("DAT35"), 0)
            drexist("DAT36") = IIf(recexist, drexist("DAT36"), 0)

            drexist("TMP1") = IIf(recexist, drexist("TMP1"), 0)
            drexist("TMP2") = IIf(recexist, drexist("TMP2"), 0)
            drexist("TMP3") = IIf(recexist, drexist("TMP3"), 0)
            drexist("TMP4") = IIf(recexist, drexist("TMP4"), 0)
            ' TMP5 stores the depth, which a child later reads back as its parent's TMP5 to get
            ' its own depth.
            drexist("TMP5") = bh

            drexist("DAT01N") = IIf(recexist, drexist("DAT01N"), 0)
            drexist("DAT02N") = IIf(recexist, drexist("DAT02N"), 0)
            drexist("DAT03N") = IIf(recexist, drexist("DAT03N"), 0)
            drexist("DAT04N") = IIf(recexist, drexist("DAT04N"), 0)
            drexist("DAT05N") = IIf(recexist, drexist("DAT05N"), 0)
            drexist("DAT06N") = IIf(recexist, drexist("DAT06N"), 0)
            drexist("DAT07N") = IIf(recexist, drexist("DAT07N"), 0)

            ' The text columns follow the same keep-or-reset rule, defaulting to an empty string.
            drexist("TXT01N") = IIf(recexist, drexist("TXT01N"), "")
            drexist("TXT02N") = IIf(recexist, drexist("TXT02N"), "")
            drexist("TXT03N") = IIf(recexist, drexist("TXT03N"), "")
            drexist("TXT04N") = IIf(recexist, drexist("TXT04N"), "")
            drexist("TXT05N") = IIf(recexist, drexist("TXT05N"), "")
            ' The rebuilt chain is written in full each save, so a changed parent refreshes all
            ' five levels.
            drexist("PX1") = px1
            drexist("PX2") = px2
            drexist("PX3") = px3
            drexist("PX4") = px4
            drexist("PX5") = px5
            drexist("PXID1") = bh1
            drexist("PXID2") = bh2
            drexist("PXID3") = bh3
            drexist("PXID4") = bh4
            drexist("PXID5") = bh5

        drexist("CRTGH") = TextBox38.Text.Trim
        drexist("CRTNAM") = TextBox37.Text.Trim
        drexist("CRTDAT") = TextBox36.Text.Trim

        drexist("EXP1") = txtEXP1.Text.Trim
        drexist("EXP2") = txtEXP2.Text.Trim
        ' An empty parent box is saved as "0", the same value the depth check at the top treats as
        ' top-level.
        drexist("EXP3") = IIf(txtEXP3.Text = "", "0", txtEXP3.Text.Trim)

        ' An edited row only needs EndEdit, since it is already in the table.
        If Not recexist Then
            edtForm.Mainds.Tables(myhashTab("MASTTAB")).Rows.Add(drexist)
        Else
            drexist.EndEdit()
        End If
        ' Deleted rows are skipped because reading or writing their fields throws
        ' DeletedRowInaccessibleException.
        For Each dvRow In edtForm.Mainds.Tables(myhashTab("DETTAB1")).Rows
            If dvRow.RowState <> DataRowState.Deleted Then
                dvRow("YEFX") = cmbYEFX.Text.Trim
                dvRow("JDBH") = cmbJDBH.Text.Trim
                dvRow("HSWB") = cmbHSWB.Text.Trim
                dvRow("HSWBMC") = cmbHSWBMC.Text.Trim
                dvRow("ISWLHS") = True
                dvRow("ISSJHS") = chkISSJHS.Checked
                dvRow("ISXJKM") = chkISXJKM.Checked
                dvRow("ISYHKM") = chkISYHKM.Checked
                dvRow("ISRJZ") = chkISRJZ.Checked
                dvRow("ISDJXJ") = chkISDJXJ.Checked
                ' DWZ is filled from the form only when the detail row has none, so a per-line
                ' value survives the save.
                dvRow("DWZ") = IIf(sysUtils.readValue(dvRow("DWZ"), "") = "", cmbDWZ.Text.Trim, dvRow("DWZ"))
                dvRow("DWZDW") = txtDWZDW.Text.Trim
                dvRow("DWRATE") = CInt(maxrate)
                dvRow("ISKHWL") = chkISKHWL.Checked
                dvRow("ISGYSWL") = chkISGYSWL.Checked
                dvRow("ISBMWL") = chkISBMWL.Checked
                dvRow("ISRYWL") = chkISRYWL.Checked
                dvRow("ISWLWL") = chkISWLWL.Checked
                dvRow("ISCKWL") = chkISCKWL.Checked
                dvRow("ISXJLL") = chkISXJLL.Checked
                ' The detail MEMO extends the master's memo path with the line's own KMMC: "A_B_C"
                ' plus line "D" gives "A_B_C_D".
                dvRow("MEMO") = IIf(men = "", "", men & "_") & txtKMMC.Text.Trim & "_" & dvRow("KMMC")
                dvRow("YER") = t1 & t11
                ' Detail lines sit one level below the master, so their TMP5 is the master's depth
                ' plus one. They carry the same PX/PXID chain as the master.
                dvRow("TMP5") = bh + 1
                dvRow("PX1") = px1
                dvRow("PX2") = px2
                dvRow("PX3") = px3
                dvRow("PX4") = px4
                dvRow("PX5") = px5
                dvRow("PXID1") = bh1
                dvRow("PXID2") = bh2
                dvRow("PXID3") = bh3
                dvRow("PXID4") = bh4
                dvRow("PXID5") = bh5
                ' EXP1-EXP3 point each detail line at this master as its parent: its code, name
                ' and record number.
                dvRow("EXP1") = txtKMBH.Text.Trim
                dvRow("EXP2") = txtKMMC.Text.Trim
                dvRow("EXP3") = lbSysbh.Text.Trim
            End If
        Next
        ' DETTAB2 rows are tied to the master only through BH, which is set to its record number.
        For Each dvRow In edtForm.Mainds.Tables(myhashTab("DETTAB2")).Rows
            If dvRow.RowState <> DataRowState.Deleted Then
                dvRow("BH") = lbSysbh.Text.Trim
            End If
        Next
        ' The master is written and accepted before the detail adapters run. A failure in a detail
        ' update therefore reaches the Catch after the master row is already in the database.
        Try
            edtForm.MainAdpt.Update(edtForm.Mainds, CStr(myhashTab("MASTTAB")))
            edtForm.Mainds.Tables(myhashTab("MASTTAB")).AcceptChanges()
            dgvView.Refresh()
            dgvView.Update()
            adpMain.Update(edtForm.Mainds, myhashTab("DETTAB1").ToString)
            edtForm.Mainds.Tables(myhashTab("DETTAB1").ToString().Trim()).GetChanges()
            adpMain.ContinueUpdateOnError = False

            adpMain1.Update(edtForm.Mainds, myhashTab("DETTAB2").ToString)
            edtForm.Mainds.Tables(myhashTab("DETTAB2").ToString().Trim()).GetChanges()
            adpMain1.ContinueUpdateOnError = False

            ' Reloading through SysbhClick refreshes the form from the saved record.
            SysbhClick(lbSysbh, Nothing)
        Catch ue As Exception
            MsgBox(sysUtils.readValue(ue.Message, sysUtils.ShowTyp))
            ' The reload also runs on failure, so the controls show stored data again before False
            ' is returned.
            SysbhClick(lbSysbh, Nothing)
            oSavData = False
            Exit Function
        End Try
        oSavData = True

    End Function


End Class
