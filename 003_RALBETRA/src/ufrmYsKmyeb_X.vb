' Runs a yearly budget-account balance view: oInitData turns the search box, date range, budget
' period and level limit into a WHERE fragment on edtForm, and edtForm's Mainsel adds the DATH and
' DATT totals across the M?1 and M?2 columns. Load fills the two period lists, and Shown locks the
' toolbar and appends a totals row. The tree selection handler reruns oInitData and then refills
' the master table through a subquery. addCount appends a "∑" totals row after the master table is
' filled and is called again by the search triggers. Grid formatting makes child and audited rows
' read-only, and oSavData writes edits back and recomputes the debit and credit boxes.
Imports JalsaVio.sysUtils

Public Class ufrmYsKmyeb_X

    Private strDefsel As String

    Friend Overrides Function oInitData() As Boolean
        edtForm.FormKind = 1
        edtForm.MultiChkBox = False
        edtForm.PrintRepName = "repZjallb1"

        edtForm.MainAdpt = adtMain
        edtForm.Mainds = DsMain

        ' isnull wraps each whole sum, so in SQL a single NULL month column makes the sum NULL and
        ' the result 0. For example, M11=5 and M21=NULL give DATH = 0, not 5.
        edtForm.Mainsel = "*,isnull((M11+M21+M31+M41+M51+M61+M71+M81+M91+MA1+MB1+MC1+MD1+ME1),0) DATH,"
        edtForm.Mainsel = edtForm.Mainsel & "isnull((M12+M22+M32+M42+M52+M62+M72+M82+M92+MA2+MB2+MC2+MD2+ME2),0) DATT "

        Dim strTmp As String
        Dim strTmp1 As String
        Dim strTmp2 As String
        '分析界面输入的条件
        strTmp = ""
        ' "(1=1)" lets every condition below be appended as " and (...)" without checking whether
        ' it is the first condition.
        edtForm.Buildwhe = "(1=1)"

        '输入查询内容
        If TextBox1.Text.Trim() <> "" Then
            ' Each of ZD1 to ZD5 that names a column adds " or (col like N'%text%')". Entries that
            ' are blank in myhashTab add nothing, so the search covers only the configured
            ' columns.
            strTmp = strTmp & returnStr(myhashTab("ZD1").ToString().Trim() <> "", " or (" & myhashTab("ZD1").ToString().Trim() & " like N" & AddYh("%" & TextBox1.Text.Trim() & "%", 3) & ")", "")
            strTmp = strTmp & returnStr(myhashTab("ZD2").ToString().Trim() <> "", " or (" & myhashTab("ZD2").ToString().Trim() & " like N" & AddYh("%" & TextBox1.Text.Trim() & "%", 3) & ")", "")
            strTmp = strTmp & returnStr(myhashTab("ZD3").ToString().Trim() <> "", " or (" & myhashTab("ZD3").ToString().Trim() & " like N" & AddYh("%" & TextBox1.Text.Trim() & "%", 3) & ")", "")
            strTmp = strTmp & returnStr(myhashTab("ZD4").ToString().Trim() <> "", " or (" & myhashTab("ZD4").ToString().Trim() & " like N" & AddYh("%" & TextBox1.Text.Trim() & "%", 3) & ")", "")
            strTmp = strTmp & returnStr(myhashTab("ZD5").ToString().Trim() <> "", " or (" & myhashTab("ZD5").ToString().Trim() & " like N" & AddYh("%" & TextBox1.Text.Trim() & "%", 3) & ")", "")
            If strTmp.Trim() <> "" Then
                ' Drops the leading " or" (three characters) so the chain starts with a clause.
                ' For example, " or (A like ..) or (B like ..)" becomes " (A like ..) or (B like
                ' ..)".
                strTmp = strTmp.Substring(3, strTmp.Length - 3)
            End If
        End If
        ' If the box is empty or no ZD column is configured, strTmp stays "" and no text condition
        ' is added.
        edtForm.Buildwhe = edtForm.Buildwhe & returnStr(strTmp.Trim() = "", "", " and (" & strTmp & ")")

        '输入日期范围
        strTmp = ""
        strTmp1 = dat1.Text
        ' Spaces are stripped from the picker text before it is placed in the BETWEEN bounds.
        strTmp1 = strTmp1.Replace(" ", "")
        strTmp2 = dat2.Text
        strTmp2 = strTmp2.Replace(" ", "")

        ' The date condition applies only when MASTDAT names a column. The bounds are inclusive on
        ' both ends.
        If myhashTab("MASTDAT").ToString() <> "" Then
            strTmp = "(" & readValue(myhashTab("MASTDAT"), "").ToString().Trim() & " between " & AddYh(strTmp1, 3) & " and "
            strTmp = strTmp & AddYh(strTmp2, 3) & ")"
        End If
        edtForm.Buildwhe = edtForm.Buildwhe & returnStr(strTmp.Trim() = "", "", " and (" & strTmp & ")")

        '预算账期
        strTmp = ""
        ' PeriodCopyBox holds the MEMO values that line up by index with PeriodBox. HSWB is
        ' compared against that MEMO, and only while chkDat is ticked.
        If chkDat.Checked And PeriodCopyBox.Text <> "" Then
            ' Because of the outer test, this always takes the HSWB branch. The MEMO text is
            ' wrapped by AddYh in the same way as the other literals.
            strTmp = IIf(PeriodCopyBox.Text = "", "", " (HSWB=" & AddYh(PeriodCopyBox.Text, 3) & ")")
        End If
        edtForm.Buildwhe = edtForm.Buildwhe & returnStr(strTmp.Trim() = "", "", " and (" & strTmp & ")")

        '第几级
        strTmp = IIf(LevelLimit.Value = 0, "", "(isnull(tmp5,0)+1)<=" & LevelLimit.Text)
        edtForm.Buildwhe = edtForm.Buildwhe & returnStr(strTmp.Trim() = "", "", " and (" & strTmp & ")")

        edtForm.Buildord = myhashTab("ORDERPX")
        ' This always returns True, so the tree handler always goes on to run the query.
        Return True
    End Function

    Friend Overrides Function oRefresh() As Boolean
        ' Calls the Load handler directly, which resets both date pickers to this month and
        ' rebuilds both period lists.
        ufrmYsKmyeb_X_Load(Nothing, Nothing)
        Return True
    End Function

    Friend Overrides Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean
        edtForm.repNam1 = "repZjallb1"
        ' Each of the three report slots pairs a fixed report name with a title passed through
        ' readValue for ShowTyp.
        edtForm.repfileNam1 = readValue("资金预算申请一览表", ShowTyp)
        edtForm.repNam2 = "repZjallb2"
        edtForm.repfileNam2 = readValue("资金预算报销一览表", ShowTyp)
        edtForm.repNam3 = "repZjallb3"
        edtForm.repfileNam3 = readValue("资金预算申请-报销一览表", ShowTyp)

        ' The base call always receives 10, whatever intStart was passed in.
        MyBase.oPrtData(10)

        ' If the base call leaves PrintRepName blank, printing falls back to "repYsall".
        edtForm.PrintRepName = IIf(edtForm.PrintRepName.Trim() = "", "repYsall", edtForm.PrintRepName.Trim())

        pubStrTmp3 = ""
        ' Fills the shared print parameters: the company name read from tbsystyp, the current
        ' employee name, and a fixed label.
        pubShareHash("prtp1") = readValue(getFieldValue("tbsystyp", "val", " where kind=N'公司名称'"), ShowTyp)
        pubShareHash("prtp2") = pubEmpNam
        pubShareHash("prtp3") = readValue("受控", ShowTyp)
        Return True
    End Function

    Friend Overrides Function oDelData() As Boolean
        ' Returns False without touching the data, so this form removes no rows.
        Return False
    End Function

    Friend Overrides Function oSavData() As Boolean
        With edtForm
            ' The update is skipped when the master table is empty.
            If .Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Rows.Count > 0 Then
                '加上下面一行修改DELETE时调用Merge函数出错
                .Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).GetChanges()
                ' With ContinueUpdateOnError off, the first row that fails to update makes Update
                ' throw and stops the remaining rows.
                .MainAdpt.ContinueUpdateOnError = False

                .MainAdpt.Update(.Mainds, myhashTab("MASTTAB").ToString().Trim())
            End If
        End With

        ' Totals count only top-level rows (PSYSBH=0). JDBH=0 rows feed DebitTotalBox and JDBH=1
        ' rows feed CreditTotalBox. If no row matches, Compute returns DBNull, which readValue is
        ' given "" for.
        DebitTotalBox.Text = readValue(DsMain.Tables(myhashTab("MASTTAB").ToString()).Compute("sum(DAT02)", "JDBH=0 and PSYSBH=0"), "")
        CreditTotalBox.Text = readValue(DsMain.Tables(myhashTab("MASTTAB").ToString()).Compute("sum(DAT02)", "JDBH=1 and PSYSBH=0"), "")
        Return True
    End Function

    Private Sub dgvView_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvView.CellValueChanged
        Try
        Catch ex As Exception
            dgvView.CancelEdit()
        End Try
    End Sub

    Private Sub ufrmYsKmyeb_X_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' These columns are merged because dgvView.isMergeModel is turned on in Load.
        dgvView.MergeColumnNames.Add("TYPBH")
        dgvView.MergeColumnNames.Add("TYPNAM")
        ' From here on, any runtime error is skipped silently. For example, a missing MASTTAB
        ' table leaves the total boxes unchanged without any message.
        On Error Resume Next
        dgvView.DefaultCellStyle.ForeColor = Color.Black

        DebitTotalBox.Text = readValue(DsMain.Tables(myhashTab("MASTTAB").ToString()).Compute("sum(DAT02)", "JDBH=0 and PSYSBH=0"), "")
        CreditTotalBox.Text = readValue(DsMain.Tables(myhashTab("MASTTAB").ToString()).Compute("sum(DAT02)", "JDBH=1 and PSYSBH=0"), "")

        ' Shown leaves only the date pickers enabled and hides the category tree, the tree toggle
        ' and the adding and editing buttons.
        lbSYSBH.Visible = False
        Button1.Enabled = False
        btnAdd.Enabled = False
        Button2.Enabled = False
        chkDat.Enabled = False
        dat1.Enabled = True
        dat2.Enabled = True
        chkHide.Visible = False
        tvData.Visible = False
        tvData.SendToBack()

        ' Appends the totals row to the data already loaded when the form is shown.
        addCount()
    End Sub

    Private Sub ufrmYsKmyeb_X_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets the start date to the first day of the current month. For example, on the 17th this
        ' is AddDays(-16).
        dat1.Value = Date.Today.AddDays(-(Today.Day - 1))
        dat2.Value = Date.Today
        dat1.CustomFormat = "yyyy"
        dat2.CustomFormat = "yyyy"

        dgvView.isMergeModel = True

        PeriodBox.Items.Clear()
        PeriodCopyBox.Items.Clear()
        ' VAL and MEMO come from the same reader row, so PeriodBox and PeriodCopyBox get entries
        ' at matching indexes. cmbFZHS_SelectedIndexChanged depends on this.
        ExecSQL("select VAL,MEMO from tbsystyp where kind=N'预算账期'", True, pubRead1, True, pubComm1)
        While pubRead1.Read()
            PeriodBox.Items.Add(readValue(pubRead1.GetValue(0), ShowTyp))
            PeriodCopyBox.Items.Add(readValue(pubRead1.GetValue(1), ShowTyp))
        End While

        ' A blank entry is appended last to both lists, so the lists stay aligned. Picking it
        ' unchecks chkDat and removes the period filter.
        PeriodCopyBox.Items.Add(readValue("", ShowTyp))
        PeriodBox.Items.Add(readValue("", ShowTyp))
    End Sub

    Private Sub addCount()
        ' With no data rows there is nothing to total, so no row is added.
        If edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString()).Rows.Count <= 0 Then Exit Sub

        ' Any column missing from the table makes only that assignment fail, and the remaining
        ' columns are still filled.
        On Error Resume Next
        Dim newrw As DataRow

        newrw = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).NewRow()

        newrw("Y") = ""
        newrw("TYPID") = "0"
        newrw("TYPBH") = ""
        ' The "∑" and "合计:" texts mark this row as the totals row, and PSYSBH=0 places it among
        ' the top-level rows.
        newrw("TYPNAM") = "∑"
        newrw("SYSBH") = "0"
        newrw("PSYSBH") = "0"
        newrw("KMBH") = ""
        newrw("KMMC") = "合计:"
        newrw("JDBH") = 0
        newrw("SHJG") = 0
        ' Each amount first checks the unfiltered sum: "" means no non-null values, so the column
        ' gets "0". Otherwise the filtered sum counts top-level rows (PSYSBH=0) plus child rows at
        ' exactly level LevelLimit. AND binds tighter than OR. For example, with LevelLimit 2 this
        ' adds PSYSBH=0 rows and PSYSBH>0 rows whose tmp5 is 1.
        newrw("DAT02") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT02)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT02)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))

        newrw("DATH") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DATH)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DATH)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))
        newrw("DATT") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DATT)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DATT)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))

        ' The M?1 and M?2 columns from M11 to ME2 follow the same two-step pattern as DAT02 above.
        newrw("M11") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M11)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M11)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))
        newrw("M12") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M12)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M12)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))

        newrw("M21") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M21)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M21)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))
        newrw("M22") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M22)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M22)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))

        newrw("M31") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M31)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M31)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))
        newrw("M32") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M32)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M32)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))

        newrw("M41") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M41)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M41)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))
        newrw("M42") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M42)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M42)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))

        newrw("M51") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M51)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M51)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))
        newrw("M52") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M52)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M52)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))

        newrw("M61") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M61)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M61)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))
        newrw("M62") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M62)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M62)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))

        newrw("M71") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M71)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M71)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))
        newrw("M72") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M72)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M72)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))

        newrw("M81") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M81)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M81)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))
        newrw("M82") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M82)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M82)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))

        newrw("M91") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M91)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M91)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))
        newrw("M92") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M92)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(M92)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))

        newrw("MA1") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(MA1)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(MA1)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))
        newrw("MA2") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(MA2)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(MA2)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))

        newrw("MB1") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(MB1)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(MB1)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))
        newrw("MB2") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(MB2)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(MB2)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))

        newrw("MC1") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(MC1)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(MC1)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))
        newrw("MC2") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(MC2)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(MC2)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))

        newrw("MD1") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(MD1)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(MD1)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))
        newrw("MD2") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(MD2)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(MD2)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))

        newrw("ME1") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(ME1)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(ME1)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))
        newrw("ME2") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(ME2)", ""), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(ME2)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelLimit.Value & ") and (PSYSBH>0))"), ""))
        ' The totals row is added to the DataTable as a new row and keeps the Added state until
        ' changes are accepted.
        edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Rows.Add(newrw)
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Search, advanced search and Enter in the search box each call addCount, which appends a
        ' totals row whenever the master table has rows.
        addCount()
    End Sub

    Private Sub btnAdvance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdvance.Click
        addCount()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            addCount()
        End If
    End Sub

    Private Sub dgvHint_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvView.CellFormatting
        ' A grid with fewer than two rows is not styled at all.
        If dgvView.Rows.Count < 2 Then Exit Sub
        If dgvView.Rows(e.RowIndex).Cells("SHJG") IsNot Nothing And dgvView.Rows(e.RowIndex).Cells("PSYSBH") IsNot Nothing Then
            ' Rows with a parent (PSYSBH>0) are shaded khaki and locked. Other rows are locked
            ' when SHJG is true.
            If dgvView.Rows(e.RowIndex).Cells("PSYSBH").Value > 0 Then ' 报账单
                e.CellStyle.BackColor = Color.Khaki
                dgvView.Rows(e.RowIndex).ReadOnly = True
            ElseIf dgvView.Rows(e.RowIndex).Cells("SHJG").Value Then
                dgvView.Rows(e.RowIndex).ReadOnly = True
            End If
        End If
    End Sub

    Private Sub chkHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHide.Click
        ' The tree is visible exactly while chkHide is checked.
        tvData.Visible = chkHide.Checked
    End Sub

    Private Sub tvData_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvData.AfterSelect
        If tvData.SelectedNode Is Nothing Then Exit Sub
        Dim intLevel As Integer
        Dim strTmp As String

        ' A node without children gives level 0. Otherwise the level difference to LastNode, the
        ' node's last direct child, is used.
        If tvData.SelectedNode.GetNodeCount(True) <= 0 Then
            intLevel = 0
        ElseIf tvData.SelectedNode.LastNode IsNot Nothing Then
            intLevel = tvData.SelectedNode.LastNode.Level - tvData.SelectedNode.Level
        Else
            intLevel = 2
        End If
        If intLevel <= 1 Then
            '如果是第0层和第1层则统计子节点数据到父节点
            strTmp = ParseBH(tvData.SelectedNode.Tag, True)
            strTmp = "( (typid=0" & strTmp & ") or (typid in ( select sysid from tbyskind where preid=0" & strTmp & ")) )"
            ' oInitData rebuilds Buildwhe from the current inputs before it is combined with the
            ' tree filter.
            If oInitData() Then
                pubStrTmp2 = " where " & strTmp
                pubStrTmp1 = "select " & returnStr(edtForm.Mainsel.Trim() = "", "*", edtForm.Mainsel.Trim()) & " from " & myhashTab("MGRDTAB")

                pubStrTmp2 = pubStrTmp2 & returnStr(edtForm.Limitwhe = "", "", " and " & edtForm.Limitwhe)
                pubStrTmp2 = pubStrTmp2 & returnStr(edtForm.Buildwhe.ToString().Trim() = "", "", " and (" & edtForm.Buildwhe.ToString().Trim() & ")")

                ' Selects rows whose MASTKEY column, or sysbh when MASTKEY is blank, is among the
                ' CODENAM values that SEARCHTABNAM returns under the tree, limit and built
                ' conditions. The shared pubStrTmp1 and pubStrTmp2 are overwritten here.
                pubStrTmp2 = IIf(myhashTab("MASTKEY").ToString().Trim() <> "", " where (1=1) and " & myhashTab("MASTKEY").ToString().Trim(), " where (1=1) and " & IIf(myhashTab("MASTKEY").ToString().Trim() = "", "sysbh", myhashTab("MASTKEY").ToString().Trim())) & " in (select " & myhashTab("CODENAM") & " from " & myhashTab("SEARCHTABNAM") & pubStrTmp2 & ")"
                edtForm.MainAdpt.SelectCommand.CommandText = pubStrTmp1 & pubStrTmp2 & edtForm.Buildord

                ' Rows from the previous selection, including any totals row, are cleared before
                ' the fill.
                edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
                ' When ISBILL is "T", the table stays empty and no totals row is added.
                If myhashTab("ISBILL") <> "T" Then
                    edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
                    addCount()
                End If

                If chkFormat.Checked Then
                    '采用行高和列宽自适应
                    dgvView.AutoResizeRows()
                    dgvView.AutoResizeColumns()
                End If
            End If
        End If
    End Sub

    Private Sub cmbFZHS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeriodBox.SelectedIndexChanged
        ' The index is synced first, so PeriodCopyBox.Text already holds the matching MEMO when
        ' oInitData reads it. chkDat follows whether a non-blank period is chosen.
        PeriodCopyBox.SelectedIndex = PeriodBox.SelectedIndex
        chkDat.Checked = PeriodBox.Text.Trim() <> ""
        chkDat_Click(chkDat, e)
    End Sub

    Private Sub chkDat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDat.Click
    End Sub

    Private Sub txtBWB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AmountBox.KeyPress
        ' The amount box accepts digits, backspace, one '.' and one '-'. A second '.' or '-' is
        ' rejected whatever its position. For example, typing '.' into "12.5" is ignored.
        If e.KeyChar.ToString().Trim() = "." And DirectCast(sender, TextBox).Text.IndexOf(".") >= 0 Then
            e.Handled = True
        ElseIf e.KeyChar.ToString().Trim() = "-" And DirectCast(sender, TextBox).Text.IndexOf("-") >= 0 Then
            e.Handled = True
        ElseIf IsNumeric(e.KeyChar) Or e.KeyChar.ToString().Trim() = "." Or e.KeyChar = vbBack Or e.KeyChar.ToString().Trim() = "-" Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
End Class
