' Implements the toolbar commands of a subject maintenance form on top of a shared edit helper,
' edtForm, and a settings table, myhashTab, that names the master table, the approval-stage
' columns and the search fields. oInitData wires edtForm to this form's adapter, dataset and
' panels, then builds the filter and sort that the helper uses to load rows. oChkData and
' oUnChkData change the current row, found through the key shown in lbSysbh, for up to three
' approval stages (HJ1 to HJ3), and lock or unlock the editing buttons to match. oAddData fills
' defaults for a new record, and oDelData removes the current record from the database and from
' the dataset.
Imports JalsaVio
Imports SqlOleDb
Imports System.Drawing.Image
Imports Microsoft.Reporting.WinForms
Partial Public Class ufrmyssyskm
    Inherits ufrmTabOne

    Friend Overrides Function oChkData(ByVal grdRow As System.Windows.Forms.DataGridViewRow, _
                                       ByVal chkFlag As String, Optional ByVal chkFlagNam As String = "") As Boolean
        ' Looks up the current record by primary key using the trimmed text of lbSysbh; Rows.Find
        ' needs the master table to have a primary key defined.
        Dim dtRow As DataRow = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Rows.Find(lbSysbh.Text.Trim)

        ' With no matching row or an empty stage name there is nothing to stamp, so it returns
        ' True and leaves the buttons as they are.
        If (dtRow Is Nothing) Or (sysUtils.readValue(chkFlagNam, "") = "") Then
            Return True
        End If

        ' Stage 1 applies only when its status column and its approved status value are both
        ' configured and its stage name equals chkFlagNam; the stages are tested one after
        ' another, so two stages that share a name are both applied.
        Dim isHJ1 As Boolean = (myhashTab("HJ1_INSSTAFIED").ToString <> "") And (myhashTab("HJ1_JSZT").ToString <> "") And (sysUtils.readValue(myhashTab("HJ1_HJNAM"), "") = chkFlagNam)
        If isHJ1 Then
            ' The picture flag column is set only when it is configured and actually exists in the
            ' master table, so a missing column is skipped instead of raising an error.
            Dim bflag As Boolean = (sysUtils.readValue(myhashTab("HJ1_PIC"), "").Trim <> "") And edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Columns.Contains(sysUtils.readValue(myhashTab("HJ1_PIC"), ""))
            If bflag Then dtRow(sysUtils.readValue(myhashTab("HJ1_PIC"), "")) = True
            bflag = (edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Columns.Contains(sysUtils.readValue(myhashTab("HJ1_INSSTAFIED"), "")))
            ' Only stage 1 also records who approved and when, and only after its status column
            ' exists; stages 2 and 3 set just the picture flag and the status.
            If bflag Then
                dtRow(sysUtils.readValue(myhashTab("HJ1_INSSTAFIED"), "")) = sysUtils.readValue(myhashTab("HJ1_JSZT"), "")
                bflag = (sysUtils.readValue(myhashTab("HJ1_INSGHFIED"), "") <> "")
                If bflag Then dtRow(sysUtils.readValue(myhashTab("HJ1_INSGHFIED"), "")) = sysUtils.pubEmpNo
                bflag = (sysUtils.readValue(myhashTab("HJ1_INSNAMFIED"), "") <> "")
                If bflag Then dtRow(sysUtils.readValue(myhashTab("HJ1_INSNAMFIED"), "")) = sysUtils.pubEmpNam
                bflag = (sysUtils.readValue(myhashTab("HJ1_INSDATFIED"), "") <> "")
                ' The stamp is the date as yyyy-MM-dd, a space, then the long time string of the
                ' current culture.
                If bflag Then dtRow(sysUtils.readValue(myhashTab("HJ1_INSDATFIED"), "")) = Format(Date.Today, "yyyy-MM-dd") + " " + TimeOfDay.ToLongTimeString.Trim
            End If
        End If

        Dim isHJ2 As Boolean = (myhashTab("HJ2_INSSTAFIED").ToString <> "") And (myhashTab("HJ2_JSZT").ToString <> "") And (sysUtils.readValue(myhashTab("HJ2_HJNAM"), "") = chkFlagNam)
        If isHJ2 Then
            Dim bflag As Boolean = (sysUtils.readValue(myhashTab("HJ2_PIC"), "").Trim <> "") And edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Columns.Contains(sysUtils.readValue(myhashTab("HJ2_PIC"), ""))
            If bflag Then dtRow(sysUtils.readValue(myhashTab("HJ2_PIC"), "")) = True
            bflag = (edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Columns.Contains(sysUtils.readValue(myhashTab("HJ2_INSSTAFIED"), "")))
            If bflag Then dtRow(sysUtils.readValue(myhashTab("HJ2_INSSTAFIED"), "")) = sysUtils.readValue(myhashTab("HJ2_JSZT"), "")
        End If

        Dim isHJ3 As Boolean = (myhashTab("HJ3_INSSTAFIED").ToString <> "") And (myhashTab("HJ3_JSZT").ToString <> "") And (sysUtils.readValue(myhashTab("HJ3_HJNAM"), "") = chkFlagNam)
        If isHJ3 Then
            Dim bflag As Boolean = (sysUtils.readValue(myhashTab("HJ3_PIC"), "").Trim <> "") And edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Columns.Contains(sysUtils.readValue(myhashTab("HJ3_PIC"), ""))
            If bflag Then dtRow(sysUtils.readValue(myhashTab("HJ3_PIC"), "")) = True
            bflag = (edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Columns.Contains(sysUtils.readValue(myhashTab("HJ3_INSSTAFIED"), "")))
            If bflag Then dtRow(sysUtils.readValue(myhashTab("HJ3_INSSTAFIED"), "")) = sysUtils.readValue(myhashTab("HJ3_JSZT"), "")
        End If

        ' Once a record is approved these editing buttons are locked; oUnChkData and oAddData turn
        ' them back on.
        btnXsj.Enabled = False
        btnTwo.Enabled = False
        btnDept.Enabled = False
        btnPerson.Enabled = False
        btnDelrow.Enabled = False
        Return True
    End Function
    ''' <summary>
    ''' Mirrors oChkData to undo an approval: it matches stages on CZNAM_F instead of HJNAM, writes
    ''' the KSZT status instead of JSZT, clears the picture flag, and for stage 1 empties the
    ''' approver number, name and time.
    ''' </summary>
    Friend Overrides Function oUnChkData(ByVal chkFlag As String, Optional ByVal chkFlagNam As String = "") As Boolean
        Dim dtRow As DataRow = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Rows.Find(lbSysbh.Text.Trim)
        If (dtRow Is Nothing) Or (sysUtils.readValue(chkFlagNam, "") = "") Then
            Return True
        End If

        Dim isHJ1 As Boolean = (myhashTab("HJ1_INSSTAFIED").ToString <> "") And (myhashTab("HJ1_KSZT").ToString <> "") And (sysUtils.readValue(myhashTab("HJ1_CZNAM_F"), "") = chkFlagNam)
        If isHJ1 Then
            Dim bflag As Boolean = (sysUtils.readValue(myhashTab("HJ1_PIC"), "").Trim <> "") And edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Columns.Contains(sysUtils.readValue(myhashTab("HJ1_PIC"), ""))
            If bflag Then dtRow(sysUtils.readValue(myhashTab("HJ1_PIC"), "")) = False
            bflag = (edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Columns.Contains(sysUtils.readValue(myhashTab("HJ1_INSSTAFIED"), "")))
            If bflag Then
                dtRow(sysUtils.readValue(myhashTab("HJ1_INSSTAFIED"), "")) = sysUtils.readValue(myhashTab("HJ1_KSZT"), "")
                bflag = (sysUtils.readValue(myhashTab("HJ1_INSGHFIED"), "") <> "")
                ' Empty strings are written rather than DBNull, so these columns hold "" after an
                ' undo.
                If bflag Then dtRow(sysUtils.readValue(myhashTab("HJ1_INSGHFIED"), "")) = ""
                bflag = (sysUtils.readValue(myhashTab("HJ1_INSNAMFIED"), "") <> "")
                If bflag Then dtRow(sysUtils.readValue(myhashTab("HJ1_INSNAMFIED"), "")) = ""
                bflag = (sysUtils.readValue(myhashTab("HJ1_INSDATFIED"), "") <> "")
                If bflag Then dtRow(sysUtils.readValue(myhashTab("HJ1_INSDATFIED"), "")) = ""
            End If
        End If

        Dim isHJ2 As Boolean = (myhashTab("HJ2_INSSTAFIED").ToString <> "") And (myhashTab("HJ2_KSZT").ToString <> "") And (sysUtils.readValue(myhashTab("HJ2_CZNAM_F"), "") = chkFlagNam)
        If isHJ2 Then
            Dim bflag As Boolean = (sysUtils.readValue(myhashTab("HJ2_PIC"), "").Trim <> "") And edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Columns.Contains(sysUtils.readValue(myhashTab("HJ2_PIC"), ""))
            If bflag Then dtRow(sysUtils.readValue(myhashTab("HJ2_PIC"), "")) = False
            bflag = (edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Columns.Contains(sysUtils.readValue(myhashTab("HJ2_INSSTAFIED"), "")))
            If bflag Then dtRow(sysUtils.readValue(myhashTab("HJ2_INSSTAFIED"), "")) = sysUtils.readValue(myhashTab("HJ2_KSZT"), "")
        End If

        Dim isHJ3 As Boolean = (myhashTab("HJ3_INSSTAFIED").ToString <> "") And (myhashTab("HJ3_KSZT").ToString <> "") And (sysUtils.readValue(myhashTab("HJ3_CZNAM_F"), "") = chkFlagNam)
        If isHJ3 Then
            Dim bflag As Boolean = (sysUtils.readValue(myhashTab("HJ3_PIC"), "").Trim <> "") And edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Columns.Contains(sysUtils.readValue(myhashTab("HJ3_PIC"), ""))
            If bflag Then dtRow(sysUtils.readValue(myhashTab("HJ3_PIC"), "")) = False
            bflag = (edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Columns.Contains(sysUtils.readValue(myhashTab("HJ3_INSSTAFIED"), "")))
            If bflag Then dtRow(sysUtils.readValue(myhashTab("HJ3_INSSTAFIED"), "")) = sysUtils.readValue(myhashTab("HJ3_KSZT"), "")
        End If

        ' Undoing an approval makes the record editable again, so the buttons locked by oChkData
        ' are re-enabled.
        btnXsj.Enabled = True
        btnTwo.Enabled = True
        btnDept.Enabled = True
        btnPerson.Enabled = True
        btnDelrow.Enabled = True

        Return True
    End Function
    Friend Overrides Function oAddData() As Boolean
        ' A new code is generated only when the AUTOBH setting is "1"; otherwise the user types
        ' the code.
        If myhashTab("AUTOBH") = "1" Then txtKMBH.Text = edtForm.GetNewNO(4)
        TextBox38.Text = sysUtils.pubEmpNo
        TextBox37.Text = sysUtils.pubEmpNam
        TextBox36.Text = Format(Date.Today, "yyyy-MM-dd") + " " + TimeOfDay.ToLongTimeString().Trim

        ' Picks the second item when there are at least two; otherwise the current selection is
        ' kept.
        cmbQTHSXM.SelectedIndex = IIf(cmbQTHSXM.Items.Count > 1, 1, cmbQTHSXM.SelectedIndex)
        cmbJDBH.SelectedIndex = 0
        ' Defaults cmbDWZ to the item 滚动预算法 when the list holds it, else to the first item.
        cmbYEFX.SelectedIndex = 0 : cmbDWZ.SelectedIndex = IIf(cmbDWZ.Items.IndexOf("滚动预算法") < 0, 0, cmbDWZ.Items.IndexOf("滚动预算法"))
        txtEXP3.Text = 0
        txtDAT01.Text = 0
        txtDAT02.Text = 0
        txtDAT05.Text = 0
        ' Selects the first item only when nothing is selected and the list is not empty.
        cmbHSWBMC.SelectedIndex = IIf(cmbHSWBMC.SelectedIndex < 0 And cmbHSWBMC.Items.Count > 0, 0, cmbHSWBMC.SelectedIndex)
        ' The handler is called directly because setting SelectedIndex to the value it already has
        ' raises no SelectedIndexChanged, and the controls that depend on it still need refreshing
        ' for the new record.
        cmbHSWBMC_SelectedIndexChanged(cmbHSWBMC, Nothing)

        cmbTYPNAM.SelectedIndex = IIf(cmbTYPNAM.SelectedIndex < 0 And cmbTYPNAM.Items.Count > 0, 0, cmbTYPNAM.SelectedIndex)
        cmbTYPNAM_SelectedIndexChanged(cmbTYPNAM, Nothing)
        cmbYEFX_SelectedIndexChanged(cmbYEFX, Nothing)

        btnXsj.Enabled = True
        btnTwo.Enabled = True
        btnDept.Enabled = True
        btnPerson.Enabled = True
        btnDelrow.Enabled = True

        ' Brings the data tab forward and puts the cursor in the code box so entry can start at
        ' once.
        tcDet.SelectedTab = tabData : txtKMBH.Focus()
        Return True
    End Function

    Friend Overrides Function oRefresh() As Boolean
        ' Reruns the form's Load handler, which rebuilds the view with the current filter.
        ufrmyssyskm_Load(Nothing, Nothing) : Return True
    End Function
    Friend Overrides Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean
        Return True
    End Function
    Friend Overrides Function oDelData() As Boolean
        Try
            ' Runs a delete on tbyssysxm built from the numeric value of lbSysbh; any exception
            ' returns False before the local row is touched.
            sysUtils.ExecSQL("delete from tbyssysxm where isnull(exp3,0)=0" + Val(lbSysbh.Text).ToString, False, Nothing, True, sysUtils.pubComm2)
        Catch ex As Exception : Return False
        End Try

        Dim dtRow As DataRow = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Rows.Find(lbSysbh.Text.Trim)
        If Not dtRow Is Nothing Then
            ' The row is marked deleted, the adapter sends the delete to the database, and
            ' AcceptChanges then drops the row from the dataset.
            dtRow.Delete() : edtForm.MainAdpt.Update(edtForm.Mainds, myhashTab("MASTTAB"))
            edtForm.Mainds.Tables(myhashTab("MASTTAB")).AcceptChanges()
            ' SysbhClick is called on both branches so the form moves on to whatever row is
            ' current after the delete.
            dgvView.Refresh() : dgvView.Update() : SysbhClick(lbSysbh, Nothing)
            Return True
        Else : SysbhClick(lbSysbh, Nothing)
            Return False
        End If
    End Function
    Friend Overrides Function oInitData() As Boolean
        '设置EDTFORM内容
        edtForm.FormKind = 1 : edtForm.MultiChkBox = False : edtForm.StrbhControl = txtKMBH : edtForm.EditContain1 = tabData
        edtForm.EditContain2 = TabPage2
        edtForm.EditContain3 = pnlCheck : edtForm.EditContain4 = pnlMaster
        edtForm.PrintRepName = ""
        edtForm.MainAdpt = adtMain : edtForm.Mainds = DsMain : edtForm.Mainsel = "*"
        ' Connects stage 1 status, user, date and employee number to the text boxes that show
        ' them.
        edtForm.HJ1_Stat = txtSHZT : edtForm.HJ1_User = txtSHNAM : edtForm.HJ1_Date = txtSHDAT : edtForm.HJ1_GH = txtSHGH
        Dim strWhe As String = ""
        ' Starting with (1=1) lets each later filter be appended as " and (...)" without checking
        ' whether a filter already exists.
        edtForm.Buildwhe = "(1=1)"
        If (TextBox1.Text.Trim <> "") Then
            ' Each configured search field ZD1 to ZD5 adds an " or (field like N...)" clause
            ' matching the search text anywhere in the field, with the text passed through AddYh.
            strWhe = strWhe & sysUtils.returnStr(myhashTab("ZD1").ToString.Trim <> "", " or (" & myhashTab("ZD1").ToString.Trim & " like N" & sysUtils.AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strWhe = strWhe & sysUtils.returnStr(myhashTab("ZD2").ToString.Trim <> "", " or (" & myhashTab("ZD2").ToString.Trim & " like N" & sysUtils.AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strWhe = strWhe & sysUtils.returnStr(myhashTab("ZD3").ToString.Trim <> "", " or (" & myhashTab("ZD3").ToString.Trim & " like N" & sysUtils.AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strWhe = strWhe & sysUtils.returnStr(myhashTab("ZD4").ToString.Trim <> "", " or (" & myhashTab("ZD4").ToString.Trim & " like N" & sysUtils.AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strWhe = strWhe & sysUtils.returnStr(myhashTab("ZD5").ToString.Trim <> "", " or (" & myhashTab("ZD5").ToString.Trim & " like N" & sysUtils.AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")

            If strWhe.Trim <> "" Then : strWhe = strWhe.Substring(3, strWhe.Length - 3) : End If
        End If
        edtForm.Buildwhe = edtForm.Buildwhe & sysUtils.returnStr(strWhe.Trim = "", "", " and (" & strWhe & ")")

        Dim inttmp As Integer
        ' Only a leaf node in the tree narrows the list by type; selecting a parent node leaves
        ' every type visible.
        If tvData.SelectedNode IsNot Nothing Then
            If tvData.SelectedNode.Nodes.Count() = 0 Then
                ' The type code is read from inside the square brackets at the start of the node
                ' text: for "[A01] Cash", IndexOf("]") is 4 and Substring(1, 3) gives "A01".
                inttmp = tvData.SelectedNode.Text.IndexOf("]") : strWhe = tvData.SelectedNode.Text.Substring(1, inttmp - 1).Trim
                edtForm.Buildwhe = edtForm.Buildwhe & " and (TYPBH=N" & sysUtils.AddYh(strWhe, 3) & ")"
            End If
        End If

        strWhe = ""
        ' The date range is applied only when the box is ticked and the settings name a date
        ' column; both ends are inclusive because BETWEEN is used.
        If chkDat.Checked And (myhashTab("MASTDAT").ToString <> "") Then
            strWhe = "(" & myhashTab("MASTDAT").ToString.Trim & " between "
            strWhe = strWhe & sysUtils.AddYh(dat1.Text, 3) & " and "
            strWhe = strWhe & sysUtils.AddYh(dat2.Text, 3) & ")"
        End If
        edtForm.Buildwhe = edtForm.Buildwhe & sysUtils.returnStr(strWhe.Trim = "", "", " and (" & strWhe & ")")

        ' Sort order comes straight from the ORDERPX setting.
        edtForm.Buildord = myhashTab("ORDERPX")

        ' picSH becomes the approval picture that the base form shows.
        picSign1 = picSH : Return True
    End Function
End Class
