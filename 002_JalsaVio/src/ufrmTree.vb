' When first shown, the form loads its module settings into a hashtable, sets its title and
' enables btnAdd, Button1 and Button2 from flags T1 to T3 or a global override. It closes itself
' unless T17 or the override is "1".
Imports System.Data.SqlClient
Public Class ufrmTree
    Inherits ufrmCommon
    Protected Friend intEditFlag As Int32 = 0
    ''' <summary>
    ''' Filled by sysUtils.ModInit in the Shown handler; its T keys are compared with "1" to grant
    ''' actions.
    ''' </summary>
    Protected Friend myhashTab As New Hashtable


    Private Sub ufrmTree_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        sysUtils.showCursor(Me)
        sysUtils.ModInit(Me.Tag.ToString.Trim, myhashTab)
        sysUtils.iniShowform(myhashTab)
        Me.Text = sysUtils.readValue(myhashTab.Item("MODNAM"), sysUtils.ShowTyp)
        Me.tvData.Nodes.Clear()
        Me.btnAdd.Enabled = sysUtils.pubEmpTrant = "1" Or myhashTab("T1") = "1"
        Me.Button1.Enabled = sysUtils.pubEmpTrant = "1" Or myhashTab("T2") = "1"
        Me.Button2.Enabled = sysUtils.pubEmpTrant = "1" Or myhashTab("T3") = "1"
        ' Close does not end this handler, so the maximize and refresh lines still run.
        If myhashTab("T17") <> "1" And sysUtils.pubEmpTrant <> "1" Then
            sysUtils.closeAll(Me)
            Me.Close()
        End If
        Me.WindowState = FormWindowState.Maximized
        Me.Refresh()
    End Sub
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        sysUtils.closeAll(Me)
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim pointTemp As New Point()
        pointTemp.X = 0
        ' Offsetting by the button's height opens the menu just below the button's bottom-left
        ' corner.
        pointTemp.Y = btnAdd.Height
        Me.cmsPop.Show(btnAdd, pointTemp)
    End Sub

    Private Sub txtNam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNam.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.Button1.PerformClick()
            ' Focus goes back to txtNam after the click, ready for the next entry.
            Me.txtNam.Focus()
        End If
    End Sub

    Private Sub txtBH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBH.KeyDown
        If e.KeyCode = Keys.Enter And Me.txtBH.Text.Trim <> "" Then
            Me.txtNam.Focus()
        End If
    End Sub
End Class
