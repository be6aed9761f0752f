' Builds and shows a budget-account balance report on an inherited report form, with one appended
' summary row totalling the amount columns. oInitData turns the keyword box, the period range, the
' amount comparison and the level limit into a WHERE fragment kept in edtForm.Buildwhe. The
' tree-select handler turns that fragment into the adapter's SELECT, refills the master table and
' calls addCount. addCount's summary row is marked KMBH "合计:" with JDBH=0 and PSYSBH=0, which is
' why the debit total in the cell handler leaves that row out. The combo, check box and spinners
' must agree: each period entry's index lines up with the type letter that decides the spinner
' range.
Imports JalsaVio.sysUtils
Public Class BudgetBalanceForm
    Inherits RALBETRA.ufrmRepOne

    Dim strDefsel As String

    ''' <summary>
    ''' Rebuilds edtForm.Buildwhe from the current filter controls on every call, so
    ''' tvData_AfterSelect calls it just before composing its query. It always returns True.
    ''' </summary>
    Friend Overrides Function oInitData() As Boolean
        With Me.edtForm
            .FormKind = 1
            .MultiChkBox = False
            .PrintRepName = "repYsallb"
            .MainAdpt = Me.adtMain
            .Mainds = Me.DsMain
            .Mainsel = "*"
            Dim strBuilDat As String = ""
            ' Starting from "(1=1)" lets each later filter be added as " and (...)" without
            ' checking whether an earlier one exists.
            .Buildwhe = "(1=1)"
            If Me.TextBox1.Text.Trim() <> "" Then
                ' Each of the ZD1 to ZD5 entries that holds a column name adds " or (col like
                ' N...)" for the keyword wrapped in % signs. Entries that are empty add nothing.
                StrBuilDat += (returnStr(myhashTab("ZD1").ToString().Trim() <> "", " or (" + _
                                     myhashTab("ZD1").ToString().Trim + " like N" + AddYh("%" + Me.TextBox1.Text.Trim() + "%", 3) + ")", ""))
                StrBuilDat += (returnStr(myhashTab("ZD2").ToString().Trim() <> "", " or (" + _
                                        myhashTab("ZD2").ToString().Trim + " like N" + AddYh("%" + Me.TextBox1.Text.Trim() + "%", 3) + ")", ""))
                StrBuilDat += (returnStr(myhashTab("ZD3").ToString().Trim() <> "", " or (" + _
                                        myhashTab("ZD3").ToString().Trim + " like N" + AddYh("%" + Me.TextBox1.Text.Trim() + "%", 3) + ")", ""))
                StrBuilDat += (returnStr(myhashTab("ZD4").ToString().Trim() <> "", " or (" + _
                                        myhashTab("ZD4").ToString().Trim + " like N" + AddYh("%" + Me.TextBox1.Text.Trim() + "%", 3) + ")", ""))
                StrBuilDat += (returnStr(myhashTab("ZD5").ToString().Trim() <> "", " or (" + _
                                        myhashTab("ZD5").ToString().Trim + " like N" + AddYh("%" + Me.TextBox1.Text.Trim() + "%", 3) + ")", ""))
                ' Drops the first three characters, the leading " or", so two configured columns
                ' give " (A like ...) or (B like ...)" and the whole group then joins Buildwhe
                ' with " and".
                If strBuilDat.Trim <> "" Then strBuilDat = strBuilDat.Substring(3, strBuilDat.Length - 3)
            End If
            .Buildwhe += returnStr(strBuilDat.Trim() = "", "", " and (" + strBuilDat + ")")
            strBuilDat = ""
            ' For type "Y", a visible spinner value is padded to two digits (3 becomes "03", 11
            ' stays "11"). Type "J" uses the bare value. A hidden spinner adds nothing, so the
            ' bound is the year text from dat1 alone.
            Dim strDate1 As String = IIf(Me.PeriodTypeBox.Text = "Y" And Me.Num1.Visible, IIf(Me.Num1.Value.ToString.Length = 2, _
                                                              Me.Num1.Value.ToString, "0" + Me.Num1.Value.ToString), "")
            strDate1 = IIf(Me.PeriodTypeBox.Text = "J" And Me.Num1.Visible, Me.Num1.Value.ToString, strDate1)
            strDate1 = Me.dat1.Text & IIf(Me.Num1.Visible, strDate1, "")
            ' Spaces are stripped so the picker text and the period suffix form one token, for
            ' example the year text followed by "03".
            strDate1 = strDate1.Replace(" ", "")
            Dim strDate2 As String = IIf(Me.PeriodTypeBox.Text = "Y" And Me.Num2.Visible, IIf(Me.Num2.Value.ToString.Length = 2, _
                                                               Me.Num2.Value.ToString, "0" + Me.Num2.Value.ToString), "")
            strDate2 = IIf(Me.PeriodTypeBox.Text = "J" And Me.Num2.Visible, Me.Num2.Value.ToString, strDate2)
            strDate2 = Me.dat2.Text & IIf(Me.Num2.Visible, strDate2, "")
            strDate2 = strDate2.Replace(" ", "")
            ' The period range is applied only when chkDat is checked, MASTDAT names a column and
            ' a period type is chosen. VB And evaluates all three tests.
            If Me.chkDat.Checked And myhashTab("MASTDAT").ToString() <> "" And Me.PeriodTypeBox.Text <> "" Then
                StrBuilDat = "(" + myhashTab("MASTDAT").ToString().Trim + " between " + _
                                           AddYh(strDate1, 3) + " and "
                ' The HSWB condition ties the range to the chosen period type. The IIf guard can't
                ' pick its empty branch here, because the enclosing If already requires a
                ' non-empty type.
                StrBuilDat = StrBuilDat + AddYh(strDate2, 3) + ")" & IIf(Me.PeriodTypeBox.Text = "", "", " and (HSWB=" + AddYh(Me.PeriodTypeBox.Text, 3) + ")")
            End If
            .Buildwhe += returnStr(strBuilDat.Trim() = "", "", " and (" + strBuilDat + ")")
            Dim budgetAmount As Decimal
            ' The amount is parsed with the current culture but written with the invariant
            ' culture, so ">" with "1500.5" yields "(isnull(DAT02,0)>1500.5)". A blank operator or
            ' unparsable text adds no condition.
            strBuilDat = IIf(Me.CompareOperatorBox.Text = "" Or Not Decimal.TryParse(Me.BudgetAmountBox.Text, budgetAmount), "", _
                             "(isnull(DAT02,0)" + Me.CompareOperatorBox.Text + budgetAmount.ToString(System.Globalization.CultureInfo.InvariantCulture) + ")")
            .Buildwhe += returnStr(strBuilDat.Trim() = "", "", " and (" + strBuilDat + ")")
            ' Level 0 means no depth limit. A value of 2 keeps rows whose tmp5 is null, 0 or 1.
            strBuilDat = IIf(Me.LevelUpDown.Value = 0, "", "(isnull(tmp5,0)+1)<=" + Me.LevelUpDown.Text)
            .Buildwhe += returnStr(strBuilDat.Trim() = "", "", " and (" + strBuilDat + ")")
            .Buildord = myhashTab("ORDERPX")
        End With
        Return True
    End Function

    ''' <summary>
    ''' Refreshing reruns the Load handler. This resets both pickers and reloads the two parallel
    ''' period lists from tbsystyp.
    ''' </summary>
    Friend Overrides Function oRefresh() As Boolean
        Me.BudgetBalanceForm_Load(Nothing, Nothing)
        Return True
    End Function

    ''' <summary>
    ''' Registers two report layouts, one per format, before the inherited print routine runs. The
    ''' base call always receives 10, whatever intStart holds.
    ''' </summary>
    Friend Overrides Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean
        Me.edtForm.repNam1 = "repYsallb"
        Me.edtForm.repfileNam1 = readValue("预算科目余额总表(格式一)", ShowTyp)
        Me.edtForm.repNam2 = "repYsallb1"
        Me.edtForm.repfileNam2 = readValue("预算科目余额总表(格式二)", ShowTyp)
        MyBase.oPrtData(10)
        ' After the base routine, a blank PrintRepName falls back to "repYsall".
        Me.edtForm.PrintRepName = IIf(Me.edtForm.PrintRepName.Trim() = "", "repYsall", Me.edtForm.PrintRepName.Trim())
        pubStrTmp3 = ""
        ' prtp1 to prtp3 carry the company name read from tbsystyp, the current employee name and
        ' a fixed label into the shared hash for printing.
        pubShareHash("prtp1") = readValue(getFieldValue("tbsystyp", "val", " where kind=N'公司名称'"), ShowTyp)
        pubShareHash("prtp2") = pubEmpNam
        pubShareHash("prtp3") = readValue("受控", ShowTyp)
        Return True
    End Function

    ''' <summary>
    ''' Always returns False and changes nothing.
    ''' </summary>
    Friend Overrides Function oDelData() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Pushes the master table through the main adapter only when it holds rows. It then recomputes
    ''' the two totals over top-level rows (PSYSBH=0) split by JDBH.
    ''' </summary>
    Friend Overrides Function oSavData() As Boolean
        If Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Rows.Count > 0 Then
            edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).GetChanges()
            ' With ContinueUpdateOnError False, the first row that fails to update raises an
            ' exception out of this method, and the totals below are not refreshed.
            Me.edtForm.MainAdpt.ContinueUpdateOnError = False
            Me.edtForm.MainAdpt.Update(edtForm.Mainds, myhashTab("MASTTAB").ToString().Trim())
        End If
        Me.DebitTotalBox.Text = readValue(DsMain.Tables(myhashTab("MASTTAB").ToString()).Compute("sum(DAT02)", "JDBH=0 and PSYSBH=0"), "")
        Me.CreditTotalBox.Text = readValue(DsMain.Tables(myhashTab("MASTTAB").ToString()).Compute("sum(DAT02)", "JDBH=1 and PSYSBH=0"), "")
        Return True
    End Function

    ''' <summary>
    ''' Editing DAT01, DAT02 or DAT05 copies the value into DAT03, DAT04 and DAT06 respectively,
    ''' turning blanks into "0".
    ''' </summary>
    Private Sub dgvView_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvView.CellValueChanged

        Try
            If Me.dgvView.Columns(e.ColumnIndex).Name = "DAT01" _
               Or dgvView.Columns(e.ColumnIndex).Name = "DAT02" _
               Or dgvView.Columns(e.ColumnIndex).Name = "DAT05" Then
                If Me.dgvView.Rows(e.RowIndex).Cells("DAT01").Value.ToString.Trim = "" Then
                    Me.dgvView.Rows(e.RowIndex).Cells("DAT03").Value = "0"
                Else
                    ' Writing DAT03, DAT04 or DAT06 raises this event again for a column outside
                    ' the three watched ones, so the nested call only recomputes the totals.
                    Me.dgvView.Rows(e.RowIndex).Cells("DAT03").Value = Me.dgvView.Rows(e.RowIndex).Cells("DAT01").Value
                End If
                If Me.dgvView.Rows(e.RowIndex).Cells("DAT02").Value.ToString.Trim = "" Then
                    Me.dgvView.Rows(e.RowIndex).Cells("DAT04").Value = "0"
                Else
                    Me.dgvView.Rows(e.RowIndex).Cells("DAT04").Value = Me.dgvView.Rows(e.RowIndex).Cells("DAT02").Value
                End If
                If Me.dgvView.Rows(e.RowIndex).Cells("DAT05").Value.ToString.Trim = "" Then
                    ' A blank DAT05 is set to "0", which re-enters this handler for DAT05. That
                    ' pass sees "0" and copies it into DAT06.
                    Me.dgvView.Rows(e.RowIndex).Cells("DAT05").Value = "0"
                Else
                    Me.dgvView.Rows(e.RowIndex).Cells("DAT06").Value = Me.dgvView.Rows(e.RowIndex).Cells("DAT05").Value
                End If
            End If
            ' The debit total skips the summary row, because addCount gives that row JDBH=0 and
            ' PSYSBH=0 and it would otherwise count the amounts twice. The credit filter needs no
            ' such test, since the summary row has JDBH=0.
            Me.DebitTotalBox.Text = DsMain.Tables(myhashTab("MASTTAB").ToString()).Compute("sum(DAT02)", "JDBH=0 and PSYSBH=0 and isnull(KMBH,'')<>'合计:'")
            Me.CreditTotalBox.Text = DsMain.Tables(myhashTab("MASTTAB").ToString()).Compute("sum(DAT02)", "JDBH=1 and PSYSBH=0")
        Catch ex As Exception
            Me.dgvView.CancelEdit()
        End Try
    End Sub

    ''' <summary>
    ''' Runs once the form is first displayed. It registers the columns whose equal adjacent values
    ''' are merged, computes the totals and appends the summary row.
    ''' </summary>
    Private Sub BudgetBalanceForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.dgvView.MergeColumnNames.Add("YER")
        Me.dgvView.MergeColumnNames.Add("TYPBH")
        Me.dgvView.MergeColumnNames.Add("TYPNAM")
        ' From here on a failing statement is skipped and the next one runs, so a missing table or
        ' column doesn't stop the controls below from being set.
        On Error Resume Next
        Me.dgvView.DefaultCellStyle.ForeColor = Color.Black
        Me.DebitTotalBox.Text = readValue(DsMain.Tables(myhashTab("MASTTAB").ToString()).Compute("sum(DAT02)", "JDBH=0 and PSYSBH=0"), "")
        Me.CreditTotalBox.Text = readValue(DsMain.Tables(myhashTab("MASTTAB").ToString()).Compute("sum(DAT02)", "JDBH=1 and PSYSBH=0"), "")
        Me.lbSYSBH.Visible = False
        ' Saving, adding, the date check box and the tree are all switched off for this report.
        ' Only the keyword, amount and level filters stay usable.
        Me.Button1.Enabled = False '隐藏保存功能
        Me.btnAdd.Enabled = False
        Me.Button2.Enabled = False
        Me.chkDat.Enabled = False
        Me.chkHide.Visible = False
        Me.tvData.Visible = False
        Me.tvData.SendToBack()

        Call addCount()
    End Sub

    ''' <summary>
    ''' Sets the range to the first day of the current month through today. On day 17, for instance,
    ''' AddDays(-16) lands on day 1.
    ''' </summary>
    Private Sub BudgetBalanceForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.dat1.Value = Date.Today.AddDays(-(Today.Day - 1))
        Me.dat2.Value = Date.Today
        Me.dat1.CustomFormat = "yyyy"
        Me.dat2.CustomFormat = "yyyy"
        Me.dgvView.isMergeModel = True
        Me.AccountingPeriodBox.Items.Clear()
        Me.PeriodTypeBox.Items.Clear()
        ' Each tbsystyp row fills both combos at the same index, VAL into AccountingPeriodBox and
        ' MEMO into PeriodTypeBox. The combo handler relies on that alignment.
        ExecSQL("select VAL,MEMO from tbsystyp where kind=N'预算账期'", True, pubRead1, True, pubComm1)
        Do While pubRead1.Read()
            Me.AccountingPeriodBox.Items.Add(readValue(pubRead1.GetValue(0), ShowTyp))
            Me.PeriodTypeBox.Items.Add(readValue(pubRead1.GetValue(1), ShowTyp))
        Loop
        ' One blank entry is added to each list, so both keep the same length and a blank period
        ' with no type can be selected.
        Me.PeriodTypeBox.Items.Add(readValue("", ShowTyp))
        Me.AccountingPeriodBox.Items.Add(readValue("", ShowTyp))
    End Sub

    ''' <summary>
    ''' Appends one summary row with KMBH "合计:" to the master table. It exits when the table is
    ''' empty, so no summary row is added to an empty result.
    ''' </summary>
    Private Sub addCount()
        If Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString()).Rows.Count <= 0 Then
            Exit Sub
        End If
        ' A failing column assignment is skipped, and the row is still added with whatever columns
        ' were set.
        On Error Resume Next
        Dim dr As DataRow = Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).NewRow()
        dr("YER") = ""
        dr("TYPID") = "0"
        dr("TYPBH") = ""
        dr("TYPNAM") = "∑"
        dr("SYSBH") = "0"
        dr("PSYSBH") = "0"
        dr("KMBH") = "合计:"
        dr("KMMC") = ""
        dr("JDBH") = 0
        dr("SHJG") = 0
        ' Each amount uses its table-wide sum only as a test: when that sum is empty the column
        ' gets "0". Otherwise it gets the sum over top-level rows plus child rows at exactly the
        ' chosen level. With level 2 this adds children whose tmp5 is 1. IIf evaluates both sums
        ' every time.
        dr("DAT01") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT01)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT01)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT02") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT02)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT02)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT03") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT03)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT03)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT04") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT04)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT04)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT05") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT05)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT05)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT06") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT06)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT06)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT11") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT11)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT11)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT12") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT12)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT12)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT13") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT13)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT13)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT14") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT14)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT14)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT15") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT15)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT15)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT16") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT16)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT16)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT81") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT81)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT81)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT82") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT82)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT82)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT83") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT83)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT83)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT84") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT84)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT84)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT85") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT85)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT85)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT86") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT86)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT86)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT91") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT91)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT91)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT92") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT92)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT92)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("DAT93") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT93)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(DAT93)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))
        dr("WGZJE") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(WGZJE)", ""), "") = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Compute("sum(WGZJE)", "(PSYSBH=0 or ((isnull(tmp5,0)+1)=" & LevelUpDown.Value & ") and (PSYSBH>0))"), ""))

        ' The row is added after all columns are filled, so every Compute above runs over the
        ' table without it.
        Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString().Trim()).Rows.Add(dr)

    End Sub

    ''' <summary>
    ''' Recomputes and appends the summary row on a find click.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Call addCount()
    End Sub

    Private Sub btnAdvance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvance.Click
        Call addCount()
    End Sub

    ''' <summary>
    ''' Enter in the keyword box appends the summary row, just as the find button does.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call addCount()
        End If
    End Sub

    ''' <summary>
    ''' Colours child rows (PSYSBH greater than 0) khaki and makes them read-only. Top-level rows
    ''' become read-only only when SHJG is true. A grid with fewer than two rows is left
    ''' unformatted.
    ''' </summary>
    Private Sub dgvHint_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles dgvView.CellFormatting
        If Me.dgvView.Rows.Count < 2 Then Exit Sub
        If Not Me.dgvView.Rows(e.RowIndex).Cells("SHJG") Is Nothing And Not Me.dgvView.Rows(e.RowIndex).Cells("PSYSBH") Is Nothing Then
            If Me.dgvView.Rows(e.RowIndex).Cells("PSYSBH").Value > 0 Then
                e.CellStyle.BackColor = Color.Khaki
                Me.dgvView.Rows(e.RowIndex).ReadOnly = True
            ElseIf Me.dgvView.Rows(e.RowIndex).Cells("SHJG").Value Then
                Me.dgvView.Rows(e.RowIndex).ReadOnly = True
            End If
        End If
    End Sub
    Private Sub chkHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHide.Click
        Me.tvData.Visible = Me.chkHide.Checked
    End Sub

    ''' <summary>
    ''' Reloads the report for the selected tree node, restricted to its type and the types directly
    ''' under it, combined with the current filters.
    ''' </summary>
    Private Sub tvData_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvData.AfterSelect
        If Me.tvData.SelectedNode Is Nothing Then Exit Sub
        Dim intLeave As Integer
        Dim strBuildat As String
        ' intLeave is the depth below the node. A leaf gives 0, and a node with children gives its
        ' last child's level minus its own level, which is 1 for a direct child. Only depths up to
        ' 1 trigger a reload.
        If Me.tvData.SelectedNode.GetNodeCount(True) <= 0 Then
            intLeave = 0
        ElseIf Not Me.tvData.SelectedNode.LastNode Is Nothing Then
            intLeave = tvData.SelectedNode.LastNode.Level - tvData.SelectedNode.Level
        Else
            intLeave = 2
        End If
        If intLeave <= 1 Then
            strBuildat = ParseBH(Me.tvData.SelectedNode.Tag, True)
            ' Keeps rows whose typid matches the ParseBH condition, plus rows whose typid is the
            ' sysid of a tbyskind entry matching the same condition through preid.
            strBuildat = "( (typid=0" + strBuildat + ") or (typid in ( select sysid from tbyskind where preid=0" + strBuildat + ")) )"
            ' oInitData runs first so that Buildwhe reflects the filter controls as they are at
            ' this moment.
            If oInitData() Then
                pubStrTmp2 = " where " + strBuildat
                pubStrTmp1 = "select " + returnStr(Me.edtForm.Mainsel.Trim() = "", "*", Me.edtForm.Mainsel.Trim()) + _
                             " from " & myhashTab("MGRDTAB")
                pubStrTmp2 = pubStrTmp2 + returnStr(Me.edtForm.Limitwhe = "", "", " and " + edtForm.Limitwhe)
                pubStrTmp2 = pubStrTmp2 + returnStr(Me.edtForm.Buildwhe.ToString().Trim = "", "", " and (" + Me.edtForm.Buildwhe.ToString().Trim() + ")")
                ' The final query selects from MGRDTAB those rows whose key (MASTKEY, or "sysbh"
                ' when that is blank) is among the CODENAM values in SEARCHTABNAM that pass the
                ' type filter, Limitwhe and Buildwhe.
                pubStrTmp2 = IIf(myhashTab("MASTKEY").ToString().Trim() <> "", _
                                                    " where (1=1) and " + myhashTab("MASTKEY").ToString().Trim(), " where (1=1) and " & IIf(myhashTab("MASTKEY").ToString().Trim() = "", "sysbh", myhashTab("MASTKEY").ToString().Trim())) & _
                                                    " in (select " & myhashTab("CODENAM") & _
                                                    " from " & myhashTab("SEARCHTABNAM") & pubStrTmp2 & ")"
                Me.edtForm.MainAdpt.SelectCommand.CommandText = pubStrTmp1 + pubStrTmp2 + Me.edtForm.Buildord
                ' The table is cleared even when ISBILL is "T". In that case it stays empty and no
                ' summary row is added.
                Me.edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
                If myhashTab("ISBILL") <> "T" Then
                    Me.edtForm.MainAdpt.Fill(Me.edtForm.Mainds, myhashTab("MASTTAB"))
                    Call addCount()
                End If
                If Me.chkFormat.Checked() Then
                    Me.dgvView.AutoResizeRows()
                    Me.dgvView.AutoResizeColumns()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects the type letter at the same index as the chosen period, then sizes both spinners.
    ''' "J" allows up to 4, "Y" up to 12, and anything else 1, which hides the spinners.
    ''' </summary>
    Private Sub cmbFZHS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccountingPeriodBox.SelectedIndexChanged
        Me.PeriodTypeBox.SelectedIndex = Me.AccountingPeriodBox.SelectedIndex
        If PeriodTypeBox.Text = "J" Then
            Me.Num1.Maximum = 4
            Me.Num2.Maximum = 4
        ElseIf PeriodTypeBox.Text = "Y" Then
            Me.Num1.Maximum = 12
            Me.Num2.Maximum = 12
        Else
            Me.Num1.Maximum = 1
            Me.Num2.Maximum = 1
        End If
        Me.Num1.Visible = Me.Num1.Maximum > 1
        Me.Num2.Visible = Me.Num2.Maximum > 1
        ' Choosing a period turns the date filter on when it was off, enables the pickers and runs
        ' chkDat_Click so the spinners' enabled state matches.
        If Me.chkDat.Checked = False Then
            Me.chkDat.Checked = True
            Me.dat1.Enabled = Me.chkDat.Checked
            Me.dat2.Enabled = Me.chkDat.Checked
            chkDat_Click(Me.chkDat, e)
        End If
    End Sub

    ''' <summary>
    ''' Unchecking forces both spinner maximums to 1, which hides them. Checking restores the range
    ''' that the current period type calls for.
    ''' </summary>
    Private Sub chkDat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDat.Click
        Me.Num1.Enabled = Me.chkDat.Checked
        Me.Num2.Enabled = Me.chkDat.Checked
        If Me.chkDat.Checked = False Then
            Me.Num1.Maximum = 1
            Me.Num2.Maximum = 1
        Else
            If PeriodTypeBox.Text = "J" Then
                Me.Num1.Maximum = 4
                Me.Num2.Maximum = 4
            ElseIf PeriodTypeBox.Text = "Y" Then
                Me.Num1.Maximum = 12
                Me.Num2.Maximum = 12
            Else
                Me.Num1.Maximum = 1
                Me.Num2.Maximum = 1
            End If
        End If
        Me.Num1.Visible = Me.Num1.Maximum > 1
        Me.Num2.Visible = Me.Num2.Maximum > 1
    End Sub

    ''' <summary>
    ''' Lets the amount box take digits, backspace, one "." and one "-". With "12.5" already typed,
    ''' a second "." is rejected. The minus sign is accepted at any caret position as long as the
    ''' text has none yet.
    ''' </summary>
    Private Sub txtBWB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles BudgetAmountBox.KeyPress
        If e.KeyChar.ToString().Trim() = "." And CType(sender, TextBox).Text.IndexOf(".") >= 0 Then
            e.Handled = True
        ElseIf e.KeyChar.ToString().Trim() = "-" And CType(sender, TextBox).Text.IndexOf("-") >= 0 Then
            e.Handled = True
        ElseIf (IsNumeric(e.KeyChar) Or e.KeyChar.ToString().Trim() = "." Or e.KeyChar = vbBack Or e.KeyChar.ToString().Trim() = "-") Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
End Class
