' The approval dialog (ufrmAuditDlg), opened as the module screens' approve and withdraw menu items
' open it (ufrmTabOne.FlowSubmit.vb, ufrmTabOne.FlowAudit.vb), on a bill whose stage rows each test makes.
Public Class AuditDialogTests
    Implements IDisposable

    Private ReadOnly frm As New ufrmAuditDlg

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Dispose()
    End Sub

    ' Bill 100 of module 7 with the stages 0, A, B and U (ITEMID 1-4), each reviewed by 审核人<ITEMID>:
    ' stage current is the current one, and the stages before it are approved.
    Private Sub Bill(current As Integer, ParamArray more() As String)
        Dim rows As New List(Of String)
        For Each stage In {"1,'0',1,0", "2,'A',0,0", "3,'B',0,0", "4,'U',0,1"}
            Dim id = CInt(stage.Substring(0, 1))
            rows.Add(String.Format("({0},7,100,1,{1},{2},{2}*11,11,N'审核人{3}')", stage, If(id = current, 1, 0), If(id < current, 1, 0), id))
        Next
        Db.Load({"INSERT INTO TBYSFLOW (ITEMID,HJFH,ISFIRSTHJ,ISLASTHJ,MODH,SYSH,ISFLAG,ISHOT,ISOK,CHK,CHK_A,CHK_A_NAM) VALUES " & String.Join(",", rows)}.Concat(more).ToArray)
    End Sub

    Private Sub Open(flowId As String, Optional withdraw As Boolean = False)
        frm.ISFCHK = withdraw
        frm.DefaultCheck = True
        frm.MODID = "7"
        frm.ISFLOW = True
        frm.FLOWID = flowId
        frm.BILLID = "100"
        frm.CHKTITLE = If(withdraw, "撤销审核", "审核通过")
        frm.Show()
        Pump()
    End Sub

    Private Sub Click(name As String)
        Ctl(Of Button)(frm, name).PerformClick()
        Pump(100)
    End Sub

    <Theory>
    <InlineData(1, "Sta", "[提交审核] 请批", False)>
    <InlineData(2, "Yes", "[审核通过] 请批", True)>
    Public Sub ApprovingTheCurrentStageGivesItsCodeAndRemark(stage As Integer, code As String, remark As String, canReturn As Boolean)
        Bill(stage)
        Open(stage.ToString)
        Assert.Equal(canReturn, Ctl(Of RadioButton)(frm, "rbNo").Visible)
        Ctl(Of TextBox)(frm, "txtMemo").Text = " 请批 "
        Click("btnYes")
        Assert.Equal({code, remark}, {pubStrTmp1, pubStrTmp2})
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub ReturningGivesNoAndTheReturnRemark()
        Bill(2)
        Open("2")
        Ctl(Of RadioButton)(frm, "rbNo").Checked = True
        Click("btnYes")
        Assert.Equal({"No", "[退回] "}, {pubStrTmp1, pubStrTmp2})
    End Sub

    <Fact>
    Public Sub CancelLeavesBothResultsEmpty()
        Bill(2)
        pubStrTmp1 = "Yes"
        pubStrTmp2 = "x"
        Open("2")
        Click("btnNo")
        Assert.Equal({"", ""}, {pubStrTmp1, pubStrTmp2})
    End Sub

    <Fact>
    Public Sub WithdrawingTheLastApprovalGivesYesAndTheWithdrawRemark()
        Bill(4)
        Open("3", True)
        Assert.Equal("撤销审核并退回", Ctl(Of RadioButton)(frm, "rbNo").Text)
        Click("btnYes")
        Assert.Equal({"Yes", "[撤销审核] "}, {pubStrTmp1, pubStrTmp2})
    End Sub

    <Fact>
    Public Sub WithdrawingIsRefusedOnceALaterStageWasApproved()
        Bill(4)
        Open("2", True)
        Using d As New Dialogs()
            Click("btnYes")
            Assert.Equal({"错误：此单据已经过再次审核,完成此操作必须先通知审核人3撤销审核！"}, d.Messages)
        End Using
        Assert.False(frm.IsDisposed)
    End Sub

    ' Without a stage to act on (FLOWID "0", as the screens open it when they have no menu item) only
    ' cancel is offered, and the dialog opens on the bill's flow and history.
    <Fact>
    Public Sub WithoutAStageItShowsTheFlowAndHistoryOnly()
        Bill(3, "INSERT INTO TBYSFLOWDET (MODH,SYSH,FLOWID,DEPNAM,EMPNAM,DAT,MEMO) VALUES (7,100,2,N'财务部',N'审核人2','2015-03-02 09:00:00',N'同意')")
        Open("0")
        Assert.False(Ctl(Of Button)(frm, "btnYes").Enabled)
        Assert.Equal({"已提交-*审核人1", "已审核-*审核人2", "待处理-审核人3", "无此环节", "无此环节", "未审核-审核人4"},
                     Enumerable.Range(1, 6).Select(Function(i) Ctl(Of Button)(frm, "btnA" & i).Text))
        Assert.Equal("2015-03-02 09:00:00:[财务部]审核人2" & vbLf & "同意" & vbLf, Ctl(Of RichTextBox)(frm, "rtbCheck").Text)
        Assert.Equal({"465", "隐藏审核历史记录︽"}, {frm.Height.ToString, Ctl(Of Button)(frm, "btnLook").Text})
        Click("btnLook")
        Assert.Equal({"190", "显示审核历史记录︾"}, {frm.Height.ToString, Ctl(Of Button)(frm, "btnLook").Text})
    End Sub
End Class
