''' <summary>
''' Lets the user pick one of up to five print choices, passing values in and out through the shared
''' pubStrTmp3. The constructor reads pubStrTmp3 as the choice to preselect and then clears it. Yes
''' writes the chosen entry's trimmed name back, and No writes an empty string. Callers set
''' pubStrTmp3 before constructing the form and read it after it closes.
''' </summary>
Public Class ufrmPrtkind
    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        ' Buttons are tested in order 1 to 5, so the first checked one found decides the result.
        If rb_Prt1.Checked Then
            pubStrTmp3 = rb_Prt1.Tag.ToString.Trim
        ElseIf rb_Prt2.Checked Then
            pubStrTmp3 = rb_Prt2.Tag.ToString.Trim
        ElseIf rb_Prt3.Checked Then
            pubStrTmp3 = rb_Prt3.Tag.ToString.Trim
        ElseIf rb_Prt4.Checked Then
            pubStrTmp3 = rb_Prt4.Tag.ToString.Trim
        ElseIf rb_Prt5.Checked Then
            pubStrTmp3 = rb_Prt5.Tag.ToString.Trim
        Else
            ' With nothing checked, for example when no name matched pubStrTmp3 and the user
            ' clicked none, the result is empty, the same as No.
            pubStrTmp3 = ""
        End If
        Me.Close()
    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        pubStrTmp3 = ""
        ' Unlike Yes, No also calls closeAll on this form before closing it.
        closeAll(Me)
        Me.Close()
    End Sub
    Public Sub New(ByVal strNam1 As String, ByVal strfileNam1 As String, _
                   ByVal strNam2 As String, ByVal strfileNam2 As String, _
                   ByVal strNam3 As String, ByVal strfileNam3 As String, _
                   ByVal strNam4 As String, ByVal strfileNam4 As String, _
                   ByVal strNam5 As String, ByVal strfileNam5 As String)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        rb_Prt1.Visible = (Not (strNam1.Trim = ""))
        ' A slot whose name is blank or only spaces is hidden; for example, "  " trims to "" and
        ' gives Visible = False.
        rb_Prt2.Visible = (Not (strNam2.Trim = ""))
        rb_Prt3.Visible = (Not (strNam3.Trim = ""))
        rb_Prt4.Visible = (Not (strNam4.Trim = ""))
        rb_Prt5.Visible = (Not (strNam5.Trim = ""))
        ' Tag keeps the untrimmed name, and btnYes_Click trims it when reading it back.
        rb_Prt1.Tag = strNam1
        rb_Prt2.Tag = strNam2
        rb_Prt3.Tag = strNam3
        rb_Prt4.Tag = strNam4
        rb_Prt5.Tag = strNam5
        ' The file name is only shown as the button text and is never returned.
        rb_Prt1.Text = strfileNam1
        rb_Prt2.Text = strfileNam2
        rb_Prt3.Text = strfileNam3
        rb_Prt4.Text = strfileNam4
        rb_Prt5.Text = strfileNam5
        ' A slot is preselected only when its trimmed name is non-blank and equals pubStrTmp3. For
        ' example, pubStrTmp3 "A" and strNam1 " A " checks button 1. The non-blank test stops an
        ' empty pubStrTmp3 from checking a blank, hidden slot.
        rb_Prt1.Checked = (strNam1.Trim <> "" AndAlso strNam1.Trim = pubStrTmp3)
        rb_Prt2.Checked = (strNam2.Trim <> "" AndAlso strNam2.Trim = pubStrTmp3)
        rb_Prt3.Checked = (strNam3.Trim <> "" AndAlso strNam3.Trim = pubStrTmp3)
        rb_Prt4.Checked = (strNam4.Trim <> "" AndAlso strNam4.Trim = pubStrTmp3)
        rb_Prt5.Checked = (strNam5.Trim <> "" AndAlso strNam5.Trim = pubStrTmp3)
        ' Cleared once read, so closing the form without Yes or No leaves pubStrTmp3 empty.
        pubStrTmp3 = ""
    End Sub
End Class
