' Event handlers for a client editing form. Pictures are uploaded, shown and deleted under the
' client number in txtBH. Employee numbers are resolved to names either by pressing Enter or
' through a picker dialog. The picker hands its selected rows back through the shared
' pubTempHash2, which is cleared before the dialog opens and read after it closes. Other handlers
' map combo indexes to codes, filter keystrokes in numeric boxes, copy the current client as a new
' record, and colour grid rows by client category. Longer operations are wrapped between
' showCursor(Me) and closeAll(Me).
Option Explicit On

Imports JalsaVio

Partial Public Class ufrmClient
    Inherits ufrmTabOne

    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents txtYWZL As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents txtJC As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2_1 As System.Windows.Forms.ComboBox
    Friend WithEvents dgvDS As System.Windows.Forms.DataGridView

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim FilePath As String, FileDesc As String

        ' Cancelling InputBox returns an empty string, so the trim test below handles both a
        ' cancel and a blank name.
        FileDesc = InputBox(readValue("上传图档的名称?", ShowTyp), readValue("上传", ShowTyp), readValue("客户背景图", ShowTyp))
        If FileDesc.Trim = "" Then Exit Sub

        ' The dialog's result is not checked, so FileName is cleared first. A cancelled dialog
        ' then leaves an empty path instead of the previously chosen file.
        ofdForm.FileName = ""
        ofdForm.ShowDialog()
        FilePath = ofdForm.FileName
        If FilePath.Trim = "" Then
            Exit Sub
        End If
        showCursor(Me)
        addPic(FilePath, FileDesc, txtBH.Text.Trim)
        closeAll(Me)
    End Sub

    Private Sub lvPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvPic.Click
        If lvPic.SelectedItems.Count = 0 Then Exit Sub

        showCursor(Me)
        ' The fourth column (SubItems(3)) of the selected entry holds the id value that is passed
        ' along with the table and column names.
        showPicout(Pic, "t_cusfiles", "files", "id", lvPic.SelectedItems(0).SubItems(3).Text.ToString.Trim)
        closeAll(Me)
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        showCursor(Me)
        ' Only the third tab (index 2) reloads the picture list, so the lookup runs only when that
        ' tab is shown.
        If TabControl1.SelectedIndex = 2 Then
            showPic(txtBH.Text.Trim)
        End If
        closeAll(Me)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If lvPic.SelectedItems.Count = 0 Then Exit Sub
        If MsgBox(readValue("要删除此图档吗？", ShowTyp), MsgBoxStyle.YesNo, readValue("提醒", ShowTyp)) = MsgBoxResult.No Then Exit Sub
        showCursor(Me)
        delPicout(lvPic.SelectedItems(0).SubItems(3).Text.ToString.Trim)
        ' The list is reloaded after the delete so that the removed entry disappears from lvPic.
        showPic(txtBH.Text.Trim)
        closeAll(Me)
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = Chr(13) Then
            Dim varx As String
            ' Only Enter triggers the lookup. When no employee matches, the name box is set to
            ' empty rather than left holding an old name.
            varx = getFieldValue("employees", "員工姓名", " where (員工編號=" & AddYh(TextBox3.Text.Trim, 3) & ")")
            TextBox23.Text = returnStr(varx.Trim <> "", varx.Trim, "")
        End If
    End Sub

    Private Sub txtYWZL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYWZL.KeyPress
        If e.KeyChar = Chr(13) Then
            Dim varx As String
            ' Unlike the TextBox3 lookup, the value here is prefixed with N, which makes it a
            ' Unicode literal in SQL Server.
            varx = getFieldValue("employees", "員工姓名", " where (員工編號=N" & AddYh(txtYWZL.Text.Trim, 3) & ")")
            TextBox29.Text = returnStr(varx.Trim <> "", varx.Trim, "")
        End If
    End Sub

    Private Sub TextBox3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.DoubleClick
        Dim ufrm As New ufrmShowtip

        ufrm.thisCheck = False : ufrm.thisImport = True
        ufrm.thisCondition = True : ufrm.thisFilter = ""

        ' This sets the picker's columns, filter and order, with the table name as the assigned
        ' value. Every employee outside department 'away' is offered. pubTempHash2 is cleared
        ' before the dialog is shown so that rows from an earlier pick cannot be read back.
        ufrm.thisSql("員工編號,部門,員工姓名,籍貫,職務,sysbh", "(部門<>'away') and (1=1)", "order by 員工姓名") = "employees"
        ufrm.Tag = Me.Tag
        pubTempHash2.Clear()
        ufrm.ShowDialog()

        Dim hr As DataGridViewRow
        ' pubTempHash2 is read from index 1. If several rows come back, each one overwrites the
        ' fields and the last wins; if none come back, the fields keep their values. The number is
        ' set before the name because TextBox3_TextChanged clears the name.
        For i As Integer = 1 To pubTempHash2.Count
            hr = pubTempHash2(i)
            TextBox3.Text = hr.Cells("員工編號").Value.ToString
            TextBox23.Text = hr.Cells("員工姓名").Value.ToString
        Next
    End Sub

    Private Sub txtYWZL_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYWZL.DoubleClick
        Dim ufrm As New ufrmShowtip

        ufrm.thisCheck = False : ufrm.thisImport = True
        ufrm.thisCondition = True : ufrm.thisFilter = ""

        ' The typed text is matched anywhere in either the name or the number. For example, "12"
        ' finds number 0123 as well as any name containing 12.
        ufrm.thisSql("員工編號,部門,員工姓名,籍貫,職務,sysbh", "(部門<>'away') and ((員工姓名 like " & AddYh("%" & txtYWZL.Text.Trim & "%", 3) & ") OR (員工編號 like " & AddYh("%" & txtYWZL.Text.Trim & "%", 3) & "))", "order by 員工姓名") = "employees"
        ufrm.Tag = Me.Tag
        pubTempHash2.Clear()
        ufrm.ShowDialog()

        Dim hr As DataGridViewRow
        For i As Integer = 1 To pubTempHash2.Count
            hr = pubTempHash2(i)
            txtYWZL.Text = hr.Cells("員工編號").Value.ToString
            TextBox29.Text = hr.Cells("員工姓名").Value.ToString
        Next
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The index order must match the item order of ComboBox1. No selection (-1) or an index
        ' past 7 clears the code.
        If ComboBox1.SelectedIndex = 0 Then
            TextBox17.Text = "RMB"
        ElseIf ComboBox1.SelectedIndex = 1 Then
            TextBox17.Text = "NTD"
        ElseIf ComboBox1.SelectedIndex = 2 Then
            TextBox17.Text = "HKD"
        ElseIf ComboBox1.SelectedIndex = 3 Then
            TextBox17.Text = "GBP"
        ElseIf ComboBox1.SelectedIndex = 4 Then
            TextBox17.Text = "EUR"
        ElseIf ComboBox1.SelectedIndex = 5 Then
            TextBox17.Text = "JPY"
        ElseIf ComboBox1.SelectedIndex = 6 Then
            TextBox17.Text = "CAD"
        ElseIf ComboBox1.SelectedIndex = 7 Then
            TextBox17.Text = "USD"
        Else
            TextBox17.Text = ""
        End If
    End Sub

    Private Sub btnKSRQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKSRQ.Click
        showDat(TextBox15)
    End Sub

    Private Sub btnTextbox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextbox8.Click
        Dim ufrm As New ufrmType

        ufrm.SQLF = readValue("客户来源", ShowTyp)
        ufrm.COL1 = readValue("备注", ShowTyp)
        ufrm.COL2 = readValue("说明1", ShowTyp)
        ufrm.COL3 = readValue("说明2", ShowTyp)

        ufrm.Tag = "100100"
        ufrm.ShowDialog()

        ' After the type editor closes, textbox8 is refilled from the 客户来源 rows of tbsystyp, so
        ' entries added in the dialog show up straight away.
        getFieldValues("tbsystyp", "val", "where kind=N'客户来源'", True, pubTempHash2, textbox8)
    End Sub

    Private Sub btnTextbox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTextbox11.Click
        Dim ufrm As New ufrmType

        ufrm.SQLF = readValue("行业分类", ShowTyp)
        ufrm.COL1 = readValue("备注", ShowTyp)
        ufrm.COL2 = readValue("说明1", ShowTyp)
        ufrm.COL3 = readValue("说明2", ShowTyp)

        ufrm.Tag = "100100"
        ufrm.ShowDialog()

        ' This is the same refresh as for textbox8, but for the 行业分类 kind and textbox11.
        getFieldValues("tbsystyp", "val", "where kind=N'行业分类'", True, pubTempHash2, textbox11)
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' The code box is cleared first, so no selection leaves it empty. ComboBox2_1 is read at
        ' the same index, so both lists need the same order and count.
        txtKHLB.Text = ""
        If ComboBox2.SelectedIndex < 0 Then Exit Sub
        txtKHLB.Text = CStr(ComboBox2_1.Items(ComboBox2.SelectedIndex))
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        ' Only the 月结 term lets TextBox21 be edited. Every other term forces it to 0 and locks it.
        If ComboBox4.Text = "月结" Then
            TextBox21.Enabled = True
            Exit Sub
        End If
        TextBox21.Text = "0"
        TextBox21.Enabled = False
    End Sub

    Private Sub TextBox16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox16.KeyDown
    End Sub

    Private Sub TextBox16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox16.KeyPress
        ' A second decimal point is refused. Digits, a single point and backspace pass, and every
        ' other key (Enter included) is swallowed. For example, with "12.5" already typed, another
        ' "." is dropped.
        If e.KeyChar.ToString.Trim = "." And TextBox16.Text.IndexOf(".") >= 0 Then e.Handled = True : Exit Sub

        If IsNumeric(e.KeyChar) Or e.KeyChar.ToString.Trim = "." Or e.KeyChar = Chr(8) Then e.Handled = False : Exit Sub
        e.Handled = True
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Up to four characters are mirrored into txtJC. Beyond that, txtJC is filled only when
        ' empty. Typing "ABCDE" leaves txtJC as "ABCD", because it was already set at the fourth
        ' character.
        If TextBox2.Text.Length <= 4 Then txtJC.Text = TextBox2.Text : Exit Sub
        If txtJC.Text = "" Then txtJC.Text = TextBox2.Text.Substring(0, 4)
    End Sub

    Private Sub txt13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged
        TextBox14.Text = TextBox13.Text
    End Sub

    Private Sub TextBox21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox21.KeyPress, TextBox20.KeyPress, _
         TextBox18.KeyPress
        ' Only digits and backspace are allowed here; unlike TextBox16, a decimal point is
        ' refused.
        If IsNumeric(e.KeyChar) Or e.KeyChar = Chr(8) Then e.Handled = False : Exit Sub
        e.Handled = True
    End Sub

    Private Sub btnCopynow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopynow.Click
        ' A new number is generated only when AUTOBH is "1"; otherwise the copied number stays for
        ' the user to change.
        If myhashTab("AUTOBH") = "1" Then txtBH.Text = edtForm.GetNewNO(4)

        lbSysbh.Text = "0"

        If sysUtils.readValue(pubShareHash("upnow"), "") = "1" Then
            ' With the upnow flag at "1", the first category is selected (or the current one kept
            ' when the list is empty). The change handler is called directly so that txtKHLB
            ' follows, and the combo is then locked.
            ComboBox2.SelectedIndex = CInt(IIf(ComboBox2.Items.Count > 0, 0, ComboBox2.SelectedIndex))
            ComboBox2_SelectedIndexChanged(ComboBox2, Nothing)
            ComboBox2.Enabled = False
        End If

        ' Every non-deleted detail row is marked as added so it will be written as a new row of
        ' the copied client. Deleted rows are skipped.
        For Each hr As DataRow In edtForm.Mainds.Tables(myhashTab("DETTAB1")).Rows
            If hr.RowState <> DataRowState.Deleted Then hr.SetAdded()
        Next

        For Each hr As DataRow In edtForm.Mainds.Tables(myhashTab("DETTAB2")).Rows
            If hr.RowState <> DataRowState.Deleted Then hr.SetAdded()
        Next

        ' Fields that must not carry over are cleared, and the two status boxes are reset to the
        ' HJ1_KSZT and HJ2_KSZT defaults.
        txtSHGH.Text = "" : TextBox31.Text = "" : TextBox32.Text = ""
        TextBox30.Text = CStr(myhashTab("HJ1_KSZT")) : txtXYNAM.Text = ""
        TextBox34.Text = "" : TextBox33.Text = "" : TextBox35.Text = CStr(myhashTab("HJ2_KSZT"))
        txtBH.Focus() : txtBH.SelectAll()
    End Sub

    Private Sub btnAdd_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The add button reuses SysbhClick, passing lbSysbh as the sender.
        Call SysbhClick(lbSysbh, Nothing)
    End Sub

    Private Sub dgvCellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvView.CellFormatting
        ' Every cell in a row takes its colour from the 客戶類別 value: A is pink, B is sky blue, and
        ' any other value is khaki. A row whose category is Nothing keeps the default colour.
        If dgvView.Rows(e.RowIndex).Cells("客戶類別").Value Is Nothing Then Exit Sub

        If sysUtils.readValue(dgvView.Rows(e.RowIndex).Cells("客戶類別").Value, "") = "A" Then
            e.CellStyle.BackColor = Color.Pink
        ElseIf sysUtils.readValue(dgvView.Rows(e.RowIndex).Cells("客戶類別").Value, "") = "B" Then
            e.CellStyle.BackColor = Color.SkyBlue
        Else
            e.CellStyle.BackColor = Color.Khaki
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelnow.Click
        ' Tab 0 holds the contacts grid, and any other tab removes from dgvDS. The row's data is
        ' deleted: Mono's grid does not pass the removal of a bound row on to its data.
        If tabDet1.SelectedIndex = 0 Then
            If Not dgvLXR.CurrentRow Is Nothing Then CType(dgvLXR.CurrentRow.DataBoundItem, DataRowView).Delete()
        Else
            If Not dgvDS.CurrentRow Is Nothing Then CType(dgvDS.CurrentRow.DataBoundItem, DataRowView).Delete()
        End If
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' Editing the number clears the name so that a stale name does not stay beside a new
        ' number until Enter or the picker fills it again.
        TextBox23.Text = ""
    End Sub

    Private Sub txtYWZL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtYWZL.TextChanged
        ' This mirrors TextBox3_TextChanged for the salesperson pair: changing txtYWZL blanks
        ' TextBox29.
        TextBox29.Text = ""
    End Sub

End Class
