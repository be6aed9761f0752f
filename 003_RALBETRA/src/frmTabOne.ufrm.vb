' Backs a master-detail bill form with its add, modify, delete, audit, export, search, import and
' print actions. Every method resolves the active MDI child of ufrmMain as a ufrmTabOne and works
' on that form's grid, its lbSysbh label and its myhashTab module settings. The lbSysbh label
' holds the current bill key, and "0" marks a new bill. Dialogs exchange results through the
' shared pubStrTmp1–3 values and pubTempHash1. PrtData uses MainAdpt and Mainds without creating
' them, so both must exist before printing.
Imports SqlOleDb
Imports JalsaVio.sysUtils
Imports Microsoft.Reporting.WinForms
Imports JalsaVio
Partial Public Class ufrmTabOne
    Inherits ufrmCommon
    Partial Public Class TFrmEdit
        Implements Model.IEditForm
        ''' <summary>
        ''' Mainds receives the "PRT" table that PrtData fills, and PrtData also reads the detail
        ''' tables named by prtdetTab1–5 from it.
        ''' </summary>
        Friend Mainds, Detds1, Detds2, Detds3 As System.Data.dataset
        Friend FormKind As Short                      '表单类型 1 主表在上面 2 主表在下面
        Friend MultiChkBox As Boolean
        Friend StrbhControl As Control
        ''' <summary>
        ''' PrtData overwrites the CommandText of this adapter's SelectCommand on every print, so
        ''' the adapter must already have a SelectCommand.
        ''' </summary>
        Friend MainAdpt As SqlOleDb.OleDbDataAdapter
        ''' <summary>
        ''' Mainsel is the column list for the print query, and an empty value selects "*".
        ''' PrintRepName must be non-empty or PrtData stops, and its value is passed on through
        ''' pubStrTmp1.
        ''' </summary>
        Friend Mainsel, Limitwhe, Firstwhe, Buildwhe, Buildord, BuildwheDet, PrintRepName As String
        Friend HJ1_Stat, HJ2_Stat, HJ3_Stat, HJ4_Stat, HJ5_Stat As Control
        Friend HJ1_GH, HJ2_GH, HJ3_GH, HJ4_GH, HJ5_GH As Control
        Friend HJ1_User, HJ2_User, HJ3_User, HJ4_User, HJ5_User As Control
        Friend HJ1_Date, HJ2_Date, HJ3_Date, HJ4_Date, HJ5_Date As Control

        ''' <summary>
        ''' An empty name here makes PrtData skip that detail table. A non-empty name serves both as
        ''' the DataTable name inside Mainds and as the report data source name.
        ''' </summary>
        Friend prtdetTab1, prtdetTab2, prtdetTab3, prtdetTab4, prtdetTab5 As String   '打印从表
        Friend repNam1, repNam2, repNam3, repNam4, repNam5 As String '打印对象名
        Friend repfileNam1, repfileNam2, repfileNam3, repfileNam4, repfileNam5 As String '打印现实名
        ''' <summary>
        ''' ModData stores the grid row being edited here.
        ''' </summary>
        Friend nowGridRow As DataGridViewRow
        ''' <summary>
        ''' Every string field starts as "" rather than Nothing, so calls such as Mainsel.Trim in
        ''' PrtData cannot fail on an unset value.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Mainsel = ""
            Limitwhe = ""
            Firstwhe = ""
            Buildwhe = ""
            Buildord = ""
            BuildwheDet = ""
            PrintRepName = ""
            prtdetTab1 = ""
            prtdetTab2 = ""
            prtdetTab3 = ""
            prtdetTab4 = ""
            prtdetTab5 = ""
            repNam1 = ""
            repNam2 = ""
            repNam3 = ""
            repNam4 = ""
            repNam5 = ""
            repfileNam1 = ""
            repfileNam2 = ""
            repfileNam3 = ""
            repfileNam4 = ""
            repfileNam5 = ""

        End Sub
        ''' <summary>
        ''' With blCopy False, all five edit containers are cleared before ShowValue fills them in
        ''' mode 1. With blCopy True, the current values stay, so the new bill starts as a copy. The
        ''' form only switches to the new state when oAddData succeeds.
        ''' </summary>
        Public Function AddData(ByVal blCopy As Boolean) As Boolean Implements Model.IEditForm.AddData
            Dim frmCurr As Form = Form.ActiveForm
            ' Each method relies on the active MDI child being a ufrmTabOne, because the implicit
            ' conversion fails for any other form type.
            Dim frmTmp As ufrmTabOne = ufrmMain.ActiveMdiChild
            If blCopy = False Then
                ClearControl(EditContain1)
                ClearControl(EditContain2)
                ClearControl(EditContain3)
                ClearControl(EditContain4)
                ClearControl(EditContain5)
            End If
            ShowValue(EditContain1, frmTmp, frmTmp.dgvView, 1)
            ShowValue(EditContain2, frmTmp, frmTmp.dgvView, 1)
            ShowValue(EditContain3, frmTmp, frmTmp.dgvView, 1)
            ShowValue(EditContain4, frmTmp, frmTmp.dgvView, 1)
            ShowValue(EditContain5, frmTmp, frmTmp.dgvView, 1)
            If frmTmp.oAddData = True Then
                ' A key of "0" lets the other methods treat the bill as not yet saved.
                frmTmp.lbSysbh.Text = "0"
                frmTmp.BillState = ufrmTabOne.TBillState.bsNew
                Return True
            Else
                Return False
            End If
        End Function
        ''' <summary>
        ''' Opens ufrmShowtip with no check, import or filter options, listing the current bill's
        ''' events from tbsysevent by date. It always returns True.
        ''' </summary>
        Public Function LookFlow(ByVal modelBH As Int64, ByVal intSYSBH As Int64) As Boolean
            '查看流程
            Dim frmCurr As Form = Form.ActiveForm
            Dim frmTmp As ufrmTabOne = ufrmMain.ActiveMdiChild
            Dim frmShowTip As New ufrmShowtip
            frmShowTip.thisCheck = False
            frmShowTip.thisImport = False
            frmShowTip.thisCondition = False
            frmShowTip.thisFilter = ""
            ' The column list, the filter and the ordering are passed as arguments, and the table
            ' name is the assigned value. The translated captions are selected as constant
            ' columns, so every row shows the same action labels. For lbSysbh "25" the filter
            ' becomes "(sysbh<>0) and (sysbh<>1) and (sysbh=25)".
            frmShowTip.thisSql("dat 日期,empno 工号,empnam 姓名,shtyp 事件类别,eventstr 事件描述,myadvice 处理意见,sysbh" & _
                                ",'" & readValue("弃审", "") _
                                & "' 流程动作,'" & readValue("审核不通过", "") _
                               & "' 批语,'" & readValue("赞同", "") _
                               & "' 处理意见" & _
                                   ",'" & readValue("查看历史", "") _
                                   & "' 历史记录" & _
                                   ",'" & readValue("追加信息", "") & _
                                   "' 追加动作" & _
                                   ",0 发送工号,null 发送人员,'" & readValue("流程查看", "") & _
                                   "' 操作", "(sysbh<>0) and (sysbh<>1) and (sysbh=" & frmTmp.lbSysbh.Text & ")", "order by dat") = "tbsysevent"
            frmShowTip.Tag = frmTmp.Tag
            frmShowTip.ShowDialog()
            Return True
        End Function
        ''' <summary>
        ''' Drops the cmsPop menu just under the clicked control, since the Y offset equals the
        ''' control's height. If the menu has no items, the audit dialog opens directly instead.
        ''' After that, non-flow modules (ISFLOW other than "Y") see only the items tagged A, B, C,
        ''' D or U, while flow modules see every item.
        ''' </summary>
        Public Function ChkData(ByVal conTmp As Control) As Boolean
            '审核货物
            Dim frmCurr As Form = Form.ActiveForm
            Dim frmTmp As ufrmTabOne = ufrmMain.ActiveMdiChild
            Dim pt As New Point
            Dim i As Integer
            pt.X = 0 : pt.Y = conTmp.Height
            frmTmp.cmsPop.Show(conTmp, pt)
            If frmTmp.cmsPop.Items.Count <= 0 Then
                pubStrTmp1 = ""
                Dim ufrmAudit As New ufrmAuditDlg
                ufrmAudit.DefaultCheck = True
                ufrmAudit.MODID = readValue(frmTmp.Tag, "")
                ufrmAudit.ISFLOW = (frmTmp.myhashTab("ISFLOW") = "Y")
                ufrmAudit.FLOWID = "0"
                ' A blank label sends "0", so a bill shown as " 42 " is sent as "42" and an empty
                ' one as "0".
                ufrmAudit.BILLID = IIf(frmTmp.lbSysbh.Text.Trim = "", "0", frmTmp.lbSysbh.Text.Trim)
                ufrmAudit.CHKTITLE = readValue("审核", ShowTyp)
                ufrmAudit.ShowDialog()
            End If
            ' Visibility is set after Show is called, so the item filtering applies to the menu
            ' that is already open.
            For i = 0 To frmTmp.cmsPop.Items.Count - 1
                If frmTmp.myhashTab("ISFLOW") <> "Y" Then
                    frmTmp.cmsPop.Items.Item(i).Visible = False
                    If frmTmp.cmsPop.Items.Item(i).Tag.ToString.Trim = "A" Or
                        frmTmp.cmsPop.Items.Item(i).Tag.ToString.Trim = "B" Or
                        frmTmp.cmsPop.Items.Item(i).Tag.ToString.Trim = "C" Or
                        frmTmp.cmsPop.Items.Item(i).Tag.ToString.Trim = "D" Or
                        frmTmp.cmsPop.Items.Item(i).Tag.ToString.Trim = "U" Then
                        frmTmp.cmsPop.Items.Item(i).Visible = True
                    End If
                Else
                    frmTmp.cmsPop.Items.Item(i).Visible = True
                End If
            Next
            Return True
        End Function
        ''' <summary>
        ''' Follows the same steps as ChkData, but for non-flow modules only the items tagged E, F,
        ''' G, H or V stay visible.
        ''' </summary>
        Public Function UnChkData(ByVal conTmp As Control) As Boolean
            '弃审货物
            Dim frmCurr As Form = Form.ActiveForm
            Dim frmTmp As ufrmTabOne = ufrmMain.ActiveMdiChild
            Dim pt As New Point
            Dim i As Integer
            pt.X = 0 : pt.Y = conTmp.Height
            frmTmp.cmsPop.Show(conTmp, pt)
            If frmTmp.cmsPop.Items.Count <= 0 Then
                pubStrTmp1 = ""
                Dim ufrmAudit As New ufrmAuditDlg
                ufrmAudit.DefaultCheck = True
                ufrmAudit.MODID = readValue(frmTmp.Tag, "")
                ufrmAudit.ISFLOW = (frmTmp.myhashTab("ISFLOW") = "Y")
                ufrmAudit.FLOWID = "0"
                ufrmAudit.BILLID = IIf(frmTmp.lbSysbh.Text.Trim = "", "0", frmTmp.lbSysbh.Text.Trim)
                ufrmAudit.CHKTITLE = readValue("审核", ShowTyp)
                ufrmAudit.ShowDialog()
            End If
            For i = 0 To frmTmp.cmsPop.Items.Count - 1
                If frmTmp.myhashTab("ISFLOW") <> "Y" Then
                    frmTmp.cmsPop.Items.Item(i).Visible = False
                    If frmTmp.cmsPop.Items.Item(i).Tag.ToString.Trim = "E" Or
                        frmTmp.cmsPop.Items.Item(i).Tag.ToString.Trim = "F" Or
                        frmTmp.cmsPop.Items.Item(i).Tag.ToString.Trim = "G" Or
                        frmTmp.cmsPop.Items.Item(i).Tag.ToString.Trim = "H" Or
                        frmTmp.cmsPop.Items.Item(i).Tag.ToString.Trim = "V" Then
                        frmTmp.cmsPop.Items.Item(i).Visible = True
                    End If
                Else
                    frmTmp.cmsPop.Items.Item(i).Visible = True
                End If
            Next
            Return True
        End Function
        ''' <summary>
        ''' Refuses to delete a bill that matches any configured delete-limit condition. It succeeds
        ''' only when oDelData does, and afterwards it fires the add-button handler.
        ''' </summary>
        Public Function DelData(ByVal intBH As Int64) As Boolean Implements Model.IEditForm.DelData
            Dim strWhe As String = ""
            Dim tmpstr As String = ""
            Dim frmCurr As Form = Form.ActiveForm
            Dim frmTmp As ufrmTabOne = ufrmMain.ActiveMdiChild

            ' HJ1 is taken bare, and each later non-empty limit is added in parentheses joined by
            ' " or ". For example, HJ1 "a=1" and HJ2 "b=2" give "a=1 or (b=2)".
            strWhe = returnStr(readValue(frmTmp.myhashTab("HJ1_DELLIMIT"), "").ToString.Trim = "", strWhe, readValue(frmTmp.myhashTab("HJ1_DELLIMIT"), "").ToString.Trim)
            strWhe = returnStr(frmTmp.myhashTab("HJ2_DELLIMIT").ToString.Trim = "", strWhe, returnStr(strWhe.Trim <> "", strWhe & " or (", strWhe & "(") & frmTmp.myhashTab("HJ2_DELLIMIT").ToString.Trim & ")")
            strWhe = returnStr(frmTmp.myhashTab("HJ3_DELLIMIT").ToString.Trim = "", strWhe, returnStr(strWhe.Trim <> "", strWhe & " or (", strWhe & "(") & frmTmp.myhashTab("HJ3_DELLIMIT").ToString.Trim & ")")
            strWhe = returnStr(frmTmp.myhashTab("HJ4_DELLIMIT").ToString.Trim = "", strWhe, returnStr(strWhe.Trim <> "", strWhe & " or (", strWhe & "(") & frmTmp.myhashTab("HJ4_DELLIMIT").ToString.Trim & ")")
            ' The whole expression is wrapped as "(a=1 or (b=2))". When no limits are set it
            ' becomes "(1=1)", which the refusal test below ignores.
            strWhe = IIf(strWhe.Trim.Trim = "", "(1=1)", "(" & strWhe & ")")
            ' Replace is case-sensitive, so both spellings of the employee number placeholder are
            ' substituted.
            strWhe = strWhe.Replace("@EmpNo", pubEmpNo)
            strWhe = strWhe.Replace("@EmpNO", pubEmpNo)
            strWhe = strWhe.Replace("@EmpNam", pubEmpNam)
            strWhe = strWhe.Replace("@DepNo", pubDepNo)
            strWhe = strWhe.Replace("@DepNam", pubDepNam)
            strWhe = strWhe.Replace("@DepId", pubDepId)
            ' Looks up the master key of the row with this key that also meets the limit
            ' expression, so a non-empty result means the bill is locked.
            tmpstr = readValue(getFieldValue(frmTmp.myhashTab("MASTTAB").ToString.Trim, frmTmp.myhashTab("MASTKEY").ToString.Trim,
                          " where (" & frmTmp.myhashTab("MASTKEY").ToString.Trim & "=" & intBH.ToString.Trim & ") and " & strWhe), "")
            ' Deletion is blocked only when a real limit exists and the bill matched it.
            If strWhe.Trim <> "(1=1)" And tmpstr.Trim <> "" Then
                Return False
            End If
            If frmTmp.oDelData Then
                frmTmp.btnAdd_Click(Nothing, Nothing)
                Return True
            Else
                Return False
            End If
        End Function
        ''' <summary>
        ''' An empty file name from expFileDialog means no file was chosen, and the method returns
        ''' False. Otherwise the given grid goes to intoExcel together with the form's caption.
        ''' </summary>
        Public Function ExpData(ByVal intBH As Int64, ByVal grdView As DataGridView) As Boolean Implements Model.IEditForm.ExpData
            Dim frmCurr As Form = Form.ActiveForm
            Dim frmTmp As ufrmTabOne = ufrmMain.ActiveMdiChild
            Dim strFileName As String = expFileDialog()
            If strFileName.Trim <> "" Then
                intoExcel(frmTmp, grdView, frmTmp.Text, strFileName)
                Return True
            Else
                Return False
            End If
        End Function
        ''' <summary>
        ''' Passes the table to search in pubStrTmp1, which is MGRDTAB for the main grid and
        ''' SEARCHTABNAM otherwise. It then returns what ufrmAdvance left in pubStrTmp2, which is ""
        ''' if the dialog set nothing.
        ''' </summary>
        Public Function FindData(ByVal intBH As Int64, Optional ByVal isMain As Boolean = True) As String Implements Model.IEditForm.FindData
            Dim frmCurr As Form = Form.ActiveForm
            Dim frmTmp As ufrmTabOne = ufrmMain.ActiveMdiChild
            pubStrTmp1 = IIf(isMain, frmTmp.myhashTab("MGRDTAB"), frmTmp.myhashTab("SEARCHTABNAM"))
            pubStrTmp2 = ""
            Dim ufrmAdvance As New ufrmAdvance
            ufrmAdvance.Tag = frmTmp.Tag
            ufrmAdvance.ShowDialog()
            Return pubStrTmp2
        End Function
        ''' <summary>
        ''' Delegates entirely to the form's oImpData.
        ''' </summary>
        Public Function ImpData(ByVal intBH As Int64) As Boolean Implements Model.IEditForm.ImpData
            Dim frmCurr As Form = Form.ActiveForm
            Dim frmTmp As ufrmTabOne = ufrmMain.ActiveMdiChild
            Return frmTmp.oImpData
        End Function
        ''' <summary>
        ''' Returns False without touching the controls when the grid has no current row. Otherwise
        ''' it fills the containers in mode 0, copies the row's MASTKEY cell into lbSysbh and
        ''' remembers the row.
        ''' </summary>
        Public Function ModData(ByVal intBH As Int64) As Boolean Implements Model.IEditForm.ModData
            Dim frmCurr As Form = Form.ActiveForm
            Dim frmTmp As ufrmTabOne = ufrmMain.ActiveMdiChild
            If frmTmp.dgvView.CurrentRow Is Nothing Then
                Return False
            Else
                ShowValue(EditContain1, frmTmp, frmTmp.dgvView, 0)
                ShowValue(EditContain2, frmTmp, frmTmp.dgvView, 0)
                ShowValue(EditContain3, frmTmp, frmTmp.dgvView, 0)
                ShowValue(EditContain4, frmTmp, frmTmp.dgvView, 0)
                ShowValue(EditContain5, frmTmp, frmTmp.dgvView, 0)
                frmTmp.lbSysbh.Text = readValue(frmTmp.dgvView.CurrentRow.Cells.Item(frmTmp.myhashTab("MASTKEY")).Value(), "")
                Me.nowGridRow = frmTmp.dgvView.CurrentRow
                Return True
            End If
        End Function
        ''' <summary>
        ''' Fills the shared report inputs: pubStrTmp1 gets the report name, pubStrTmp2 the preview
        ''' caption, and pubTempHash1 the data sources, with the master under key 1 and details
        ''' under keys 2–6. The checks, oPrtData(10) and the query run first, so any of them failing
        ''' leaves nothing for the report.
        ''' </summary>
        Public Function PrtData(ByVal intBH As Int64) As Boolean Implements Model.IEditForm.PrtData
            Dim frmCurr As Form = Form.ActiveForm
            Dim frmTmp As ufrmTabOne = ufrmMain.ActiveMdiChild
            Dim nameds As ReportDataSource
            pubStrTmp3 = ""
            ' Clearing the table first means keys 1–6 are added fresh on every print.
            pubTempHash1.Clear()
            ' Printing is gated on audit only when PRINTROWS is "1" and both HJ1_INSSTAFIED and
            ' HJ1_JSZT are configured.
            If frmTmp.myhashTab("PRINTROWS") = "1" Then
                If frmTmp.myhashTab("HJ1_INSSTAFIED").ToString.Trim <> "" And frmTmp.myhashTab("HJ1_JSZT").ToString.Trim <> "" Then
                    ' Prefixing "0" keeps the SQL valid when the label is empty, giving "=0". A
                    ' label of "25" gives "=025", which still matches key 25 numerically. No
                    ' matching row means the bill has not reached the required status.
                    If readValue(getFieldValue(frmTmp.myhashTab("MASTTAB"), frmTmp.myhashTab("MASTKEY"),
                                 " where " & frmTmp.myhashTab("MASTKEY") & "=0" & frmTmp.lbSysbh.Text.Trim & " and " &
                                 frmTmp.myhashTab("HJ1_INSSTAFIED").ToString.Trim & "=N" & AddYh(frmTmp.myhashTab("HJ1_JSZT").ToString.Trim, 3)), ShowTyp).ToString.Trim = "" Then
                        MsgBox(readValue("打印操作只有通过审核方可执行！", ShowTyp), , readValue("提醒", ShowTyp))
                        Return False
                    End If
                End If
            End If
            If PrintRepName = "" Or (frmTmp.oPrtData(10) = False) Then
                Return False
            End If
            pubStrTmp1 = PrintRepName
            pubStrTmp2 = readValue("打印預覽——", ShowTyp) & frmTmp.myhashTab("MODNAM")
            nameds = New ReportDataSource
            nameds.Name = "DataSet1"
            ' The master row is selected by the intBH argument, not by lbSysbh.
            MainAdpt.SelectCommand.CommandText = "select " & returnStr(Mainsel.Trim = "", "*", Mainsel.Trim) &
                    " from " & frmTmp.myhashTab("MGRDTAB") & " where (" & frmTmp.myhashTab("MASTKEY") & "=" & intBH & ") "

            ' Fill adds rows to an existing table, so clearing first stops rows from an earlier
            ' print from staying in "PRT".
            If Not Mainds.Tables("PRT") Is Nothing Then Mainds.Tables("PRT").Clear()
            MainAdpt.Fill(Mainds, "PRT")
            nameds.Value = Mainds.Tables("PRT")
            pubTempHash1.Add(1, nameds)
            '附从表-----------begin
            If Not (readValue(frmTmp.myhashTab("DETTAB1"), "") = "" Or prtdetTab1 = "") Then
                nameds = New ReportDataSource
                nameds.Name = prtdetTab1
                nameds.Value = Mainds.Tables(prtdetTab1)
                pubTempHash1.Add(2, nameds)
            End If
            If Not (readValue(frmTmp.myhashTab("DETTAB2"), "") = "" Or prtdetTab2 = "") Then
                nameds = New ReportDataSource
                nameds.Name = prtdetTab2
                nameds.Value = Mainds.Tables(prtdetTab2)
                pubTempHash1.Add(3, nameds)
            End If
            If Not (readValue(frmTmp.myhashTab("DETTAB3"), "") = "" Or prtdetTab3 = "") Then
                nameds = New ReportDataSource
                nameds.Name = prtdetTab3
                nameds.Value = Mainds.Tables(prtdetTab3)
                pubTempHash1.Add(4, nameds)
            End If
            If Not (readValue(frmTmp.myhashTab("DETTAB4"), "") = "" Or prtdetTab4 = "") Then
                nameds = New ReportDataSource
                nameds.Name = prtdetTab4
                nameds.Value = Mainds.Tables(prtdetTab4)
                pubTempHash1.Add(5, nameds)
            End If
            If Not (readValue(frmTmp.myhashTab("DETTAB5"), "") = "" Or prtdetTab5 = "") Then
                nameds = New ReportDataSource
                nameds.Name = prtdetTab5
                nameds.Value = Mainds.Tables(prtdetTab5)
                pubTempHash1.Add(6, nameds)
            End If
            '附从表-----------end
            Return True
        End Function
    End Class
End Class
