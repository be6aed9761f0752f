Imports JalsaVio.sysUtils

' The budget-initialisation parameters that ufrmyssyskm asks before it adds budget lines (Tag
' "dept", "emp" or "two"). It comes with the subject's name in pubStrTmp1 and its control mode in
' pubStrTmp2, and on OK hands back the amount of each line in pubStrTmp1, the spending principle
' (预算支出原则) in pubStrTmp2 and the control mode (预算控制方式) in pubStrTmp3; for "two" also
' the department whose budget objects the picker lists, its sysid in Tag (0 = all).
Public Class ufrmYsbybm

    Private Sub ufrmYsbybm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbKMMC.Text = pubStrTmp1
        getFieldValues("tbsystyp", "val", "where kind=N'预算控制方式'", True, Nothing, cmbKZFS)
        cmbKZFS.SelectedIndex = cmbKZFS.Items.IndexOf(pubStrTmp2)
        getFieldValues("tbsystyp", "val", "where kind=N'预算支出原则'", True, Nothing, cmbZCYZ)
        If cmbZCYZ.Items.Count > 0 Then cmbZCYZ.SelectedIndex = 0
        cmbBM.Enabled = readValue(Tag, "") = "two"
        Dim dt As New DataTable
        Call New SqlOleDb.OleDbDataAdapter("select 0 sysid,N'" & readValue("全部", ShowTyp) & "' 部門名稱 union all select sysid,部門名稱 from departments where AVAID='T' and sysid>0", pubConn).Fill(dt)
        cmbBM.DisplayMember = "部門名稱" : cmbBM.ValueMember = "sysid" : cmbBM.DataSource = dt
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        pubStrTmp1 = numJE.Value.ToString
        pubStrTmp2 = cmbZCYZ.Text
        pubStrTmp3 = cmbKZFS.Text
        If cmbBM.Enabled Then Tag = readValue(cmbBM.SelectedValue, "0")
        DialogResult = DialogResult.OK
    End Sub
End Class
