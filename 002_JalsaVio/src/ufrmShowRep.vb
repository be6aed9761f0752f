' When the form is first shown, it loads a local RDLC report named by pubStrTmp1 from the startup
' folder's report directory, attaches every data source in pubTempHash1, and applies up to five
' parameters taken from pubStrTmp3 and pubShareHash. Callers must set these shared values before
' showing the form.
Imports Microsoft.Reporting.WinForms
Public Class ufrmShowRep

    Private Sub ufrmShowRep_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim dad As Object
        Dim rp1, rp2, rp3, rp4, rp5 As ReportParameter

        ' Each parameter is built only from a non-blank value, so a blank one is skipped; every
        ' "z" becomes ":", so "10z30" is passed as "10:30".
        If Not pubStrTmp3.Trim = "" Then rp1 = New ReportParameter("varTmp1", pubStrTmp3.Replace("z", ":").Trim)
        If Not pubShareHash("prtp1").ToString.Trim = "" Then rp2 = New ReportParameter("varPam1", pubShareHash("prtp1").ToString.Trim)
        If Not pubShareHash("prtp2").ToString.Trim = "" Then rp3 = New ReportParameter("varPam2", pubShareHash("prtp2").ToString.Trim)
        If Not pubShareHash("prtp3").ToString.Trim = "" Then rp4 = New ReportParameter("varPam3", pubShareHash("prtp3").ToString.Trim)
        If Not pubShareHash("prtp4").ToString.Trim = "" Then rp5 = New ReportParameter("varPam4", pubShareHash("prtp4").ToString.Trim)

        rvView.ProcessingMode = ProcessingMode.Local
        rvView.LocalReport.ReportPath = Application.StartupPath & "\report\" & pubStrTmp1 & ".rdlc"
        rvView.LocalReport.DataSources.Clear()
        For Each dad In pubTempHash1.Values
            rvView.LocalReport.DataSources.Add(dad)
        Next
        ' These repeat the blank checks above, so SetParameters only receives parameters that were
        ' actually built.
        If Not pubStrTmp3.Trim = "" Then rvView.LocalReport.SetParameters(rp1)
        If Not pubShareHash("prtp1").ToString.Trim = "" Then rvView.LocalReport.SetParameters(rp2)
        If Not pubShareHash("prtp2").ToString.Trim = "" Then rvView.LocalReport.SetParameters(rp3)
        If Not pubShareHash("prtp3").ToString.Trim = "" Then rvView.LocalReport.SetParameters(rp4)
        If Not pubShareHash("prtp4").ToString.Trim = "" Then rvView.LocalReport.SetParameters(rp5)
        rvView.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        rvView.RefreshReport()

        Me.WindowState = FormWindowState.Maximized
        Me.Text = pubStrTmp2
        ' The four prtp entries are reset here so their values do not carry over into the next
        ' report.
        pubShareHash("prtp1") = ""
        pubShareHash("prtp2") = ""
        pubShareHash("prtp3") = ""
        pubShareHash("prtp4") = ""
    End Sub
End Class
