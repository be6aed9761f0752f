''' <summary>
''' A modal review dialog for one step of a bill's approval workflow, stored in TBYSFLOW and its
''' detail table TBYSFLOWDET. The caller sets MODID, BILLID and FLOWID plus the mode flags, then
''' shows the form. Shown checks that the workflow has exactly one first step, one last step and one
''' active step, and enables input only then. reShowList draws the six step buttons, and reShowSay
''' writes the review history. On Yes the dialog validates the step again and returns an action code
''' in pubStrTmp1 and a tagged memo in pubStrTmp2; No clears both, so an empty pubStrTmp1 means the
''' user cancelled.
''' </summary>
Public Class ufrmAuditDlg
    Inherits JalsaVio.ufrmCommon
    ''' <summary>
    ''' Backs DefaultCheck, the initial state of rbYes; Shown also forces rbYes on when the dialog
    ''' is not in flow mode.
    ''' </summary>
    Private blResult As Boolean
    Private varResult As String
    ''' <summary>
    ''' Module id, default "0". Every query prefixes it with "0" after SqlId, so an empty id still
    ''' gives a valid numeric literal.
    ''' </summary>
    Private vMODH As String = "0"
    Private vSYSBH As String = "0"
    Private vSTRYES As String = ""
    ''' <summary>
    ''' Current workflow step id (TBYSFLOW.ITEMID). While it stays "0", Shown leaves all input
    ''' controls disabled.
    ''' </summary>
    Private vSTRITEM As String = "0"
    Private vISFLOW As Boolean = False
    ''' <summary>
    ''' Undo mode: when True, btnYes checks that no later step has already been approved, and the
    ''' memo tags describe a withdrawal rather than a submission.
    ''' </summary>
    Private vISFCHK As Boolean = False
    ''' <summary>
    ''' HJFH step code of FLOWID, loaded at the end of Shown. "0" marks the step that selects the
    ''' Sta/Ret codes and the submit tags in btnYes; "0" and "1" also hide rbNo.
    ''' </summary>
    Private myHJFH As String = ""
    Public Property ISFCHK() As Boolean
        Get
            Return vISFCHK
        End Get
        Set(ByVal Value As Boolean)
            vISFCHK = Value
        End Set
    End Property
    ''' <summary>
    ''' Flow mode enables the history button and the step-button and history display; setting it
    ''' repaints the form.
    ''' </summary>
    Public Property ISFLOW() As Boolean
        Get
            Return vISFLOW
        End Get
        Set(ByVal Value As Boolean)
            vISFLOW = Value
            Me.Refresh()

        End Set
    End Property
    ''' <summary>
    ''' Label text for rbYes. In undo mode it is also prefixed onto rbNo's label.
    ''' </summary>
    Public Property CHKTITLE() As String
        Get
            Return vSTRYES
        End Get
        Set(ByVal Value As String)
            vSTRYES = Value
        End Set
    End Property

    Public Property MODID() As String
        Get
            Return vMODH
        End Get
        Set(ByVal Value As String)
            vMODH = Value
        End Set
    End Property

    Public Property FLOWID() As String
        Get
            Return vSTRITEM
        End Get
        Set(ByVal Value As String)
            vSTRITEM = Value
        End Set
    End Property

    Public Property BILLID() As String
        Get
            Return vSYSBH
        End Get
        Set(ByVal Value As String)
            vSYSBH = Value
        End Set
    End Property

    Public Property DefaultCheck() As Boolean
        Get
            Return blResult
        End Get
        Set(ByVal Value As Boolean)
            blResult = Value
        End Set
    End Property

    Public Property DefaultResult() As String
        Get
            Return varResult
        End Get
        Set(ByVal Value As String)
            varResult = Value
        End Set
    End Property

    ''' <summary>
    ''' Cancel path: both shared result strings are emptied before closing, so the caller sees no
    ''' action.
    ''' </summary>
    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        pubStrTmp1 = ""
        pubStrTmp2 = ""
        Me.Close()
        Me.Dispose(False)
    End Sub

    ''' <summary>
    ''' Confirm path. pubStrTmp1 first holds query results, then the action code; the method exits
    ''' early, keeping the form open, if undo is blocked.
    ''' </summary>
    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        pubStrTmp1 = ""
        ' Undo mode first looks for the highest completed step (ISOK=1) of this module and bill
        ' with an id above FLOWID. For example, with FLOWID 15 and step 18 already approved, the
        ' query returns "18" and the withdrawal is refused.
        If ISFCHK = True Then
            pubStrTmp1 = readValue(getFieldValue("TBYSFLOW", "MAX(ITEMID)", "WHERE ISOK=1 AND ISFLAG=1 AND MODH=0" & SqlId(MODID) & " AND SYSH=0" & SqlId(BILLID) & " AND ITEMID>0" & SqlId(FLOWID)), "")
            If (pubStrTmp1 <> "") And (pubStrTmp1 <> FLOWID) Then
                ' Redraws the step buttons and the full history so the user can see which later
                ' step blocks the undo.
                If ISFLOW Then
                    Call reShowList()
                    Call reShowSay(MODID, BILLID, "")
                End If
                ' Finds the checker whose CHK_A/B/C value matches CHK on the blocking step and
                ' puts that name into the error message.
                pubStrTmp1 = readValue(getFieldValue("TBYSFLOW", "CASE WHEN (ISNULL(CHK,0)=ISNULL(CHK_A,0)) THEN CHK_A_NAM WHEN (ISNULL(CHK,0)=ISNULL(CHK_B,0)) THEN CHK_B_NAM WHEN ISNULL(CHK,0)=ISNULL(CHK_C,0) THEN CHK_C_NAM ELSE N'' END", "WHERE ITEMID=0" & SqlId(pubStrTmp1)), "")
                MsgBox(readValue("错误：此单据已经过再次审核,完成此操作必须先通知" & pubStrTmp1 & "撤销审核！", ShowTyp))
                Exit Sub
            End If
            ' Undo may go ahead only if FLOWID is completed and flagged, and either not active or
            ' the last step. The ISHOT = CASE ... ELSE 0 trick accepts any ISHOT when ISLASTHJ=1.
            pubStrTmp1 = readValue(getFieldValue("TBYSFLOW", "ITEMID", "WHERE ISOK=1 AND ISHOT=(CASE WHEN ISNULL(ISLASTHJ,0)=1 THEN ISHOT ELSE 0 END) AND ISFLAG=1 AND ITEMID=0" & SqlId(FLOWID)), "")
        Else
            ' Normal mode requires FLOWID to be the active (ISHOT=1), flagged, not yet completed
            ' step.
            pubStrTmp1 = readValue(getFieldValue("TBYSFLOW", "ITEMID", "WHERE ISOK=0 AND ISHOT=1 AND ISFLAG=1 AND ITEMID=0" & SqlId(FLOWID)), "")
        End If
        ' A missing row becomes "0" so that the Int64 comparison below does not fail on an empty
        ' string.
        pubStrTmp1 = CType(IIf(pubStrTmp1 = "", "0", pubStrTmp1), String)
        ' A match means FLOWID passed the check above. Example: FLOWID "15" and query "15" give
        ' "Yes"/"No", or "Sta"/"Ret" when myHJFH is "0". No row gives 0 against 15, which falls to
        ' "Yeh"/"No".
        If CType(pubStrTmp1, Int64) = CType(IIf(FLOWID = "", "0", FLOWID), Int64) Then
            pubStrTmp1 = CType(IIf(rbYes.Checked = True, IIf(myHJFH = "0", "Sta", "Yes"), IIf(myHJFH = "0", "Ret", "No")), String)
        Else
            pubStrTmp1 = CType(IIf(rbYes.Checked = True, "Yeh", "No"), String)
        End If

        ' pubStrTmp2 is a bracketed action tag followed by the trimmed memo. The tag depends on
        ' the mode, on rbYes, and on whether the step code is "0".
        If ISFCHK = False Then
            pubStrTmp2 = CType(IIf(rbYes.Checked = True, CType(IIf(myHJFH = "0", "[提交审核] ", "[审核通过] "), String), "[退回] ") & txtMemo.Text.Trim, String)
        Else
            pubStrTmp2 = CType(IIf(rbYes.Checked = True, CType(IIf(myHJFH = "0", "[撤销提交] ", "[撤销审核] "), String), "[撤销审核并退回] ") & txtMemo.Text.Trim, String)
        End If
        ' Close is followed by Dispose(False), so the caller reads only the shared strings, not
        ' the form's controls.
        Me.Close()
        Me.Dispose(False)
    End Sub

    ''' <summary>
    ''' Applies the caller's settings, then decides whether the dialog can act. The order matters:
    ''' myHJFH is read last but is needed by btnYes and rbNo visibility.
    ''' </summary>
    Private Sub ufrmAuditDlg_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim intHJS As Integer, intHJE As Integer, intDIV As Integer

        rbYes.Checked = DefaultCheck Or (Not ISFLOW)
        txtMemo.Text = DefaultResult
        rbYes.Text = readValue(CHKTITLE, ShowTyp)
        ' In undo mode the No label becomes the Yes label plus a joining word plus the original No
        ' text.
        rbNo.Text = readValue(IIf(ISFCHK, rbYes.Text & "并", "") & rbNo.Text, ShowTyp)
        btnLook.Enabled = ISFLOW
        If ISFLOW Then
            Call reShowList()
            Call reShowSay(MODID, BILLID, "")
        End If
        ' intHJS counts flagged first steps, and intHJE counts flagged last steps that are not
        ' also first steps, for this module and bill.
        intHJS = CType(readValue(getFieldValue("TBYSFLOW", "COUNT(ITEMID)", "WHERE MODH=0" & SqlId(MODID) & " AND SYSH=0" & SqlId(BILLID) & " AND ISNULL(ISFLAG,0)=1 AND ISNULL(ISFIRSTHJ,0)=1"), ""), Integer)
        intHJE = CType(readValue(getFieldValue("TBYSFLOW", "COUNT(ITEMID)", "WHERE MODH=0" & SqlId(MODID) & " AND SYSH=0" & SqlId(BILLID) & " AND ISNULL(ISFLAG,0)=1 AND ISNULL(ISLASTHJ ,0)=1 AND ISNULL(ISFIRSTHJ,0)=0"), ""), Integer)
        ' intDIV counts active flagged steps; outside undo mode it also requires them to be not
        ' yet completed.
        intDIV = CType(readValue(getFieldValue("TBYSFLOW", "COUNT(ITEMID)", "WHERE MODH=0" & SqlId(MODID) & " AND SYSH=0" & SqlId(BILLID) & " AND ISNULL(ISFLAG,0)=1 AND ISNULL(ISHOT,0)=1 " & IIf(ISFCHK, "", " AND ISNULL(ISOK,0)=0")), ""), Integer)
        ' Every input is enabled only when FLOWID is set and all three counts equal exactly 1. For
        ' example, two active steps (intDIV=2) disable everything and leave only the history.
        btnYes.Enabled = FLOWID <> "0" And intHJS = 1 And intHJE = 1 And intDIV = 1
        rbYes.Enabled = FLOWID <> "0" And intHJS = 1 And intHJE = 1 And intDIV = 1
        ' rbNo also keeps any disabling already applied by reShowList when CHK_C is set on the
        ' current step.
        rbNo.Enabled = rbNo.Enabled And FLOWID <> "0" And intHJS = 1 And intHJE = 1 And intDIV = 1
        txtMemo.Enabled = FLOWID <> "0" And intHJS = 1 And intHJE = 1 And intDIV = 1
        ' 190 is the collapsed height. When input is disabled, btnLook_Click is called to toggle
        ' the history open so the user sees why.
        If btnYes.Enabled = True Then
            Me.Height = 190
        Else
            Call btnLook_Click(btnLook, Nothing)
        End If
        myHJFH = readValue(getFieldValue("TBYSFLOW", "HJFH", "WHERE ITEMID=0" & SqlId(FLOWID)), "")
        ' rbNo appears only in flow mode and for steps whose code is neither "0" nor "1".
        rbNo.Visible = ISFLOW And (myHJFH <> "0") And (myHJFH <> "1")

    End Sub

    ''' <summary>
    ''' Toggles between the collapsed (190) and expanded (465) heights, using the button's own
    ''' caption as the state flag. Any other caption is treated as expanded and collapses the form.
    ''' </summary>
    Private Sub btnLook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLook.Click
        If btnLook.Text = "显示审核历史记录︾" Then
            Me.Height = 465
            btnLook.Text = "隐藏审核历史记录︽"
            ' Moves the caret to the end so the newest history entry is visible.
            rtbCheck.SelectionStart = rtbCheck.Text.Length
            rtbCheck.ScrollToCaret()
        Else
            Me.Height = 190
            btnLook.Text = "显示审核历史记录︾"
        End If
        Me.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Resets the six step buttons to a grey "no such step" state with Tag "0". It then fills them
    ''' from every TBYSFLOW row of this module and bill, mapping HJFH "0", "A", "B", "C", "D" and
    ''' "U" to btnA1 through btnA6. If two rows share a code, the later one wins.
    ''' </summary>
    Private Function reShowList() As Boolean
        Dim fntOld As Font, fntNew As Font

        ' The old font is kept so non-active steps can revert to it; the bold 10pt font marks the
        ' active step.
        fntOld = btnA1.Font
        fntNew = New Font("宋体", 10, FontStyle.Bold, GraphicsUnit.Point)
        btnA1.ForeColor = Color.Gray
        btnA2.ForeColor = Color.Gray
        btnA3.ForeColor = Color.Gray
        btnA4.ForeColor = Color.Gray
        btnA5.ForeColor = Color.Gray
        btnA6.ForeColor = Color.Gray
        btnA1.Text = readValue("无此环节", ShowTyp)
        btnA2.Text = readValue("无此环节", ShowTyp)
        btnA3.Text = readValue("无此环节", ShowTyp)
        btnA4.Text = readValue("无此环节", ShowTyp)
        btnA5.Text = readValue("无此环节", ShowTyp)
        btnA6.Text = readValue("无此环节", ShowTyp)
        btnA1.Tag = "0"
        btnA2.Tag = "0"
        btnA3.Tag = "0"
        btnA4.Tag = "0"
        btnA5.Tag = "0"
        btnA6.Tag = "0"

        btnA1.FlatStyle = FlatStyle.Flat
        btnA2.FlatStyle = FlatStyle.Flat
        btnA3.FlatStyle = FlatStyle.Flat
        btnA4.FlatStyle = FlatStyle.Flat
        btnA5.FlatStyle = FlatStyle.Flat
        btnA6.FlatStyle = FlatStyle.Flat

        '**************1**************
        Call ExecSQL("SELECT HJFH,ITEMID,HJNAM,CHK_A_BM,CHK_B_BM,CHK_C_BM,CHK_A_NAM,CHK_B_NAM,CHK_C_NAM,ISFLAG,ISHOT,ISOK,ISNULL(CHK,0) CHK,CHK_A,CHK_B,CHK_C,ISFIRSTHJ FROM TBYSFLOW WHERE MODH=0" & SqlId(MODID) & " AND SYSH=0" & SqlId(BILLID), True, pubRead1, True, pubComm1)

        ' Columns by index: 0 HJFH, 1 ITEMID, 6-8 checker names, 9 ISFLAG, 10 ISHOT, 11 ISOK, 12
        ' CHK, 13-15 CHK_A/B/C.
        While pubRead1.Read
            ' On the current step, rbNo is allowed only while CHK_C is zero or negative; if
            ' disabled, it is also unchecked so a hidden choice cannot be submitted.
            If pubRead1.GetValue(1) = Convert.ToInt64(FLOWID) Then
                rbNo.Enabled = (pubRead1.GetValue(15) <= 0)
                rbNo.Checked = IIf(rbNo.Enabled, rbNo.Checked, False)
            End If
            If readValue(pubRead1.GetValue(0), "").ToUpper = "0" Then
                ' The Tag stores the step's ITEMID for btnA1_Click to filter the history; a
                ' flagged step (ISFLAG>0) enables the button.
                btnA1.Tag = readValue(pubRead1.GetValue(1), "")
                btnA1.Enabled = readValue(pubRead1.GetValue(9) > 0, "")
                btnA1.FlatStyle = CType(IIf(btnA1.Enabled And readValue(pubRead1.GetValue(10), "") > 0, FlatStyle.Standard, FlatStyle.Flat), FlatStyle)
                If btnA1.Enabled = True Then
                    ' Status text: completed steps get the submitted wording (here) or the
                    ' reviewed wording (other buttons); otherwise active steps show pending and
                    ' the rest show not reviewed.
                    btnA1.Text = readValue(IIf(readValue(pubRead1.GetValue(11), "") <= 0, IIf(readValue(pubRead1.GetValue(10), "") > 0, "待处理", "未审核"), "已提交"), ShowTyp)
                    btnA1.Text = btnA1.Text & IIf(readValue(pubRead1.GetValue(6), "") <> "", "-", "")
                    ' Each checker name is joined with "-", and a "*" goes before the name whose
                    ' CHK_x equals CHK and is positive. Example: CHK=7 and CHK_B=7 gives
                    ' "...-A-*B-C".
                    btnA1.Text = btnA1.Text & IIf((readValue(pubRead1.GetValue(12), "") = readValue(pubRead1.GetValue(13), "")) And (pubRead1.GetValue(13) > 0), "*", "") & readValue(pubRead1.GetValue(6), "")
                    btnA1.Text = btnA1.Text & IIf(readValue(pubRead1.GetValue(7), "") <> "", "-", "")
                    btnA1.Text = btnA1.Text & IIf((readValue(pubRead1.GetValue(12), "") = readValue(pubRead1.GetValue(14), "")) And (pubRead1.GetValue(14) > 0), "*", "") & readValue(pubRead1.GetValue(7), "")
                    btnA1.Text = btnA1.Text & IIf(readValue(pubRead1.GetValue(8), "") <> "", "-", "")
                    btnA1.Text = btnA1.Text & IIf((readValue(pubRead1.GetValue(12), "") = readValue(pubRead1.GetValue(15), "")) And (pubRead1.GetValue(15) > 0), "*", "") & readValue(pubRead1.GetValue(8), "")
                    btnA1.ForeColor = CType(IIf(btnA1.Enabled = True, Color.Black, Color.Gray), Color)
                    ' An active step gets a thick border and the bold font; a completed step is
                    ' finally coloured green, overriding black.
                    btnA1.FlatAppearance.BorderSize = CType(IIf(readValue(pubRead1.GetValue(10), "") > 0, 5, 1), Integer)
                    btnA1.Font = CType(IIf(readValue(pubRead1.GetValue(10), "") > 0, fntNew, fntOld), Font)
                    btnA1.ForeColor = CType(IIf(readValue(pubRead1.GetValue(11), "") > 0, Color.Green, btnA1.ForeColor), Color)
                End If
            End If
            '**************2**************
            If readValue(pubRead1.GetValue(0), "").ToUpper = "A" Then
                btnA2.Tag = readValue(pubRead1.GetValue(1), "")
                btnA2.Enabled = readValue(pubRead1.GetValue(9) > 0, "")
                btnA2.FlatStyle = CType(IIf(btnA2.Enabled And readValue(pubRead1.GetValue(10), "") > 0, FlatStyle.Standard, FlatStyle.Flat), FlatStyle)
                If btnA2.Enabled = True Then
                    btnA2.Text = readValue(IIf(readValue(pubRead1.GetValue(11), "") <= 0, IIf(readValue(pubRead1.GetValue(10), "") > 0, "待处理", "未审核"), "已审核"), ShowTyp)
                    btnA2.Text = btnA2.Text & IIf(readValue(pubRead1.GetValue(6), "") <> "", "-", "")
                    btnA2.Text = btnA2.Text & IIf((readValue(pubRead1.GetValue(12), "") = readValue(pubRead1.GetValue(13), "")) And (pubRead1.GetValue(13) > 0), "*", "") & readValue(pubRead1.GetValue(6), "")
                    btnA2.Text = btnA2.Text & IIf(readValue(pubRead1.GetValue(7), "") <> "", "-", "")
                    btnA2.Text = btnA2.Text & IIf((readValue(pubRead1.GetValue(12), "") = readValue(pubRead1.GetValue(14), "")) And (pubRead1.GetValue(14) > 0), "*", "") & readValue(pubRead1.GetValue(7), "")
                    btnA2.Text = btnA2.Text & IIf(readValue(pubRead1.GetValue(8), "") <> "", "-", "")
                    btnA2.Text = btnA2.Text & IIf((readValue(pubRead1.GetValue(12), "") = readValue(pubRead1.GetValue(15), "")) And (pubRead1.GetValue(15) > 0), "*", "") & readValue(pubRead1.GetValue(8), "")
                    btnA2.ForeColor = CType(IIf(btnA2.Enabled = True, Color.Black, Color.Gray), Color)
                    btnA2.FlatAppearance.BorderSize = CType(IIf(readValue(pubRead1.GetValue(10), "") > 0, 5, 1), Integer)
                    btnA2.Font = CType(IIf(readValue(pubRead1.GetValue(10), "") > 0, fntNew, fntOld), Font)
                    btnA2.ForeColor = CType(IIf(readValue(pubRead1.GetValue(11), "") > 0, Color.Green, btnA2.ForeColor), Color)
                End If
            End If
            '**************3**************
            If readValue(pubRead1.GetValue(0), "").ToUpper = "B" Then
                btnA3.Tag = readValue(pubRead1.GetValue(1), "")
                btnA3.Enabled = readValue(pubRead1.GetValue(9) > 0, "")
                btnA3.FlatStyle = CType(IIf(btnA3.Enabled And readValue(pubRead1.GetValue(10), "") > 0, FlatStyle.Standard, FlatStyle.Flat), FlatStyle)
                If btnA3.Enabled = True Then
                    btnA3.Text = readValue(IIf(readValue(pubRead1.GetValue(11), "") <= 0, IIf(readValue(pubRead1.GetValue(10), "") > 0, "待处理", "未审核"), "已审核"), ShowTyp)
                    btnA3.Text = btnA3.Text & IIf(readValue(pubRead1.GetValue(6), "") <> "", "-", "")
                    btnA3.Text = btnA3.Text & IIf((readValue(pubRead1.GetValue(12), "") = readValue(pubRead1.GetValue(13), "")) And (pubRead1.GetValue(13) > 0), "*", "") & readValue(pubRead1.GetValue(6), "")
                    btnA3.Text = btnA3.Text & IIf(readValue(pubRead1.GetValue(7), "") <> "", "-", "")
                    btnA3.Text = btnA3.Text & IIf((readValue(pubRead1.GetValue(12), "") = readValue(pubRead1.GetValue(14), "")) And (pubRead1.GetValue(14) > 0), "*", "") & readValue(pubRead1.GetValue(7), "")
                    btnA3.Text = btnA3.Text & IIf(readValue(pubRead1.GetValue(8), "") <> "", "-", "")
                    btnA3.Text = btnA3.Text & IIf((readValue(pubRead1.GetValue(12), "") = readValue(pubRead1.GetValue(15), "")) And (pubRead1.GetValue(15) > 0), "*", "") & readValue(pubRead1.GetValue(8), "")
                    btnA3.ForeColor = CType(IIf(btnA3.Enabled = True, Color.Black, Color.Gray), Color)
                    btnA3.FlatAppearance.BorderSize = CType(IIf(readValue(pubRead1.GetValue(10), "") > 0, 5, 1), Integer)
                    btnA3.Font = CType(IIf(readValue(pubRead1.GetValue(10), "") > 0, fntNew, fntOld), Font)
                    btnA3.ForeColor = CType(IIf(readValue(pubRead1.GetValue(11), "") > 0, Color.Green, btnA3.ForeColor), Color)
                End If
            End If
            '**************4**************
            If readValue(pubRead1.GetValue(0), "").ToUpper = "C" Then
                btnA4.Tag = readValue(pubRead1.GetValue(1), "")
                btnA4.Enabled = readValue(pubRead1.GetValue(9) > 0, "")
                btnA4.FlatStyle = CType(IIf(btnA4.Enabled And readValue(pubRead1.GetValue(10), "") > 0, FlatStyle.Standard, FlatStyle.Flat), FlatStyle)
                If btnA4.Enabled = True Then
                    btnA4.Text = readValue(IIf(readValue(pubRead1.GetValue(11), "") <= 0, IIf(readValue(pubRead1.GetValue(10), "") > 0, "待处理", "未审核"), "已审核"), ShowTyp)
                    btnA4.Text = btnA4.Text & IIf(readValue(pubRead1.GetValue(6), "") <> "", "-", "")
                    btnA4.Text = btnA4.Text & IIf((readValue(pubRead1.GetValue(12), "") = readValue(pubRead1.GetValue(13), "")) And (pubRead1.GetValue(13) > 0), "*", "") & readValue(pubRead1.GetValue(6), "")
                    btnA4.Text = btnA4.Text & IIf(readValue(pubRead1.GetValue(7), "") <> "", "-", "")
                    btnA4.Text = btnA4.Text & IIf((readValue(pubRead1.GetValue(12), "") = readValue(pubRead1.GetValue(14), "")) And (pubRead1.GetValue(14) > 0), "*", "") & readValue(pubRead1.GetValue(7), "")
                    btnA4.Text = btnA4.Text & IIf(readValue(pubRead1.GetValue(8), "") <> "", "-", "")
                    btnA4.Text = btnA4.Text & IIf((readValue(pubRead1.GetValue(12), "") = readValue(pubRead1.GetValue(15), "")) And (pubRead1.GetValue(15) > 0), "*", "") & readValue(pubRead1.GetValue(8), "")
                    btnA4.ForeColor = CType(IIf(btnA4.Enabled = True, Color.Black, Color.Gray), Color)
                    btnA4.FlatAppearance.BorderSize = CType(IIf(readValue(pubRead1.GetValue(10), "") > 0, 5, 1), Integer)
                    btnA4.Font = CType(IIf(readValue(pubRead1.GetValue(10), "") > 0, fntNew, fntOld), Font)
                    btnA4.ForeColor = CType(IIf(readValue(pubRead1.GetValue(11), "") > 0, Color.Green, btnA4.ForeColor), Color)
                End If
            End If
            '**************5**************
            If readValue(pubRead1.GetValue(0), "").ToUpper = "D" Then
                btnA5.Tag = readValue(pubRead1.GetValue(1), "")
                btnA5.Enabled = readValue(pubRead1.GetValue(9) > 0, "")
                btnA5.FlatStyle = CType(IIf(btnA5.Enabled And readValue(pubRead1.GetValue(10), "") > 0, FlatStyle.Standard, FlatStyle.Flat), FlatStyle)
                If btnA5.Enabled = True Then
                    btnA5.Text = readValue(IIf(readValue(pubRead1.GetValue(11), "") <= 0, IIf(readValue(pubRead1.GetValue(10), "") > 0, "待处理", "未审核"), "已审核"), ShowTyp)
                    btnA5.Text = btnA5.Text & IIf(readValue(pubRead1.GetValue(6), "") <> "", "-", "")
                    btnA5.Text = btnA5.Text & IIf((readValue(pubRead1.GetValue(12), "") = readValue(pubRead1.GetValue(13), "")) And (pubRead1.GetValue(13) > 0), "*", "") & readValue(pubRead1.GetValue(6), "")
                    btnA5.Text = btnA5.Text & IIf(readValue(pubRead1.GetValue(7), "") <> "", "-", "")
                    btnA5.Text = btnA5.Text & IIf((readValue(pubRead1.GetValue(12), "") = readValue(pubRead1.GetValue(14), "")) And (pubRead1.GetValue(14) > 0), "*", "") & readValue(pubRead1.GetValue(7), "")
                    btnA5.Text = btnA5.Text & IIf(readValue(pubRead1.GetValue(8), "") <> "", "-", "")
                    btnA5.Text = btnA5.Text & IIf((readValue(pubRead1.GetValue(12), "") = readValue(pubRead1.GetValue(15), "")) And (pubRead1.GetValue(15) > 0), "*", "") & readValue(pubRead1.GetValue(8), "")
                    btnA5.ForeColor = CType(IIf(btnA5.Enabled = True, Color.Black, Color.Gray), Color)
                    ' Buttons 5 and 6 use a border of 2 rather than 5 for the active step.
                    btnA5.FlatAppearance.BorderSize = CType(IIf(readValue(pubRead1.GetValue(10), "") > 0, 2, 1), Integer)
                    btnA5.Font = CType(IIf(readValue(pubRead1.GetValue(10), "") > 0, fntNew, fntOld), Font)
                    btnA5.ForeColor = CType(IIf(readValue(pubRead1.GetValue(11), "") > 0, Color.Green, btnA5.ForeColor), Color)
                End If
            End If
            '**************6**************
            If readValue(pubRead1.GetValue(0), "").ToUpper = "U" Then
                btnA6.Tag = readValue(pubRead1.GetValue(1), "")
                btnA6.Enabled = readValue(pubRead1.GetValue(9) > 0, "")
                btnA6.FlatStyle = CType(IIf(btnA6.Enabled And readValue(pubRead1.GetValue(10), "") > 0, FlatStyle.Standard, FlatStyle.Flat), FlatStyle)
                If btnA6.Enabled = True Then
                    btnA6.Text = readValue(IIf(readValue(pubRead1.GetValue(11), "") <= 0, IIf(readValue(pubRead1.GetValue(10), "") > 0, "待处理", "未审核"), "已审核"), ShowTyp)
                    btnA6.Text = btnA6.Text & IIf(readValue(pubRead1.GetValue(6), "") <> "", "-", "")
                    btnA6.Text = btnA6.Text & IIf((readValue(pubRead1.GetValue(12), "") = readValue(pubRead1.GetValue(13), "")) And (pubRead1.GetValue(13) > 0), "*", "") & readValue(pubRead1.GetValue(6), "")
                    btnA6.Text = btnA6.Text & IIf(readValue(pubRead1.GetValue(7), "") <> "", "-", "")
                    btnA6.Text = btnA6.Text & IIf((readValue(pubRead1.GetValue(12), "") = readValue(pubRead1.GetValue(14), "")) And (pubRead1.GetValue(14) > 0), "*", "") & readValue(pubRead1.GetValue(7), "")
                    btnA6.Text = btnA6.Text & IIf(readValue(pubRead1.GetValue(8), "") <> "", "-", "")
                    btnA6.Text = btnA6.Text & IIf((readValue(pubRead1.GetValue(12), "") = readValue(pubRead1.GetValue(15), "")) And (pubRead1.GetValue(15) > 0), "*", "") & readValue(pubRead1.GetValue(8), "")
                    btnA6.ForeColor = CType(IIf(btnA6.Enabled = True, Color.Black, Color.Gray), Color)
                    btnA6.FlatAppearance.BorderSize = CType(IIf(readValue(pubRead1.GetValue(10), "") > 0, 2, 1), Integer)
                    btnA6.Font = CType(IIf(readValue(pubRead1.GetValue(10), "") > 0, fntNew, fntOld), Font)
                    btnA6.ForeColor = CType(IIf(readValue(pubRead1.GetValue(11), "") > 0, Color.Green, btnA6.ForeColor), Color)
                End If
            End If
        End While

        Return True
    End Function

    ''' <summary>
    ''' Rebuilds rtbCheck from TBYSFLOWDET rows of the module, optionally narrowed to a bill and a
    ''' step; an empty argument drops that filter. It reuses the shared pubRead1 reader, so it is
    ''' called after reShowList, not inside its loop.
    ''' </summary>
    Private Function reShowSay(ByVal valMODH As String, ByVal valBILL As String, ByVal valFLOW As String) As Boolean
        Dim intRowView As Integer = 0
        Dim sSales As String = ""
        Dim fntDW As Font
        Dim fntNew As Font

        fntDW = rtbCheck.Font
        fntNew = New Font("宋体", 8, FontStyle.Italic, GraphicsUnit.Point)
        rtbCheck.Text = ""

        sSales = "SELECT DAT,DEPNAM,EMPNAM,MEMO,HJFH FROM "
        ' The join with TBYSFLOW supplies the HJFH column; the outer query filters the derived
        ' table x by module, bill and step.
        sSales = sSales & "(select a.*,b.HJFH from TBYSFLOWDET a, TBYSFLOW b where a.FLOWID=b.ITEMID) x "
        sSales = sSales & "WHERE MODH=0" & SqlId(valMODH) & _
            IIf(valBILL = "", "", " AND SYSH=0" & SqlId(valBILL)) & _
            IIf(valFLOW = "", "", " AND FLOWID=0" & SqlId(valFLOW)) & _
            " ORDER BY DAT,FLOWID,ITEMID"
        ExecSQL(sSales, True, pubRead1, True, pubComm1)
        While pubRead1.Read
            ' Each entry ends with a newline, and a second newline before every entry after the
            ' first leaves a blank line between entries.
            If intRowView > 0 Then

                rtbCheck.AppendText(System.Environment.NewLine)

            End If

            ' The header line "date:[department]employee" is written in small italics, then the
            ' font is switched back for the memo.
            rtbCheck.SelectionFont = fntNew
            rtbCheck.AppendText(readValue(pubRead1.GetValue(0), "") & ":[" & readValue(pubRead1.GetValue(1), "") & "]" & readValue(pubRead1.GetValue(2), ""))
            rtbCheck.AppendText(System.Environment.NewLine)
            rtbCheck.SelectionFont = fntDW
            ' A blank memo shows a placeholder word, and a memo of "0" shows the start-review
            ' text; otherwise the memo is shown as is.
            rtbCheck.AppendText(CType(IIf(readValue(pubRead1.GetValue(3), "").Trim = "", "空", IIf(readValue(pubRead1.GetValue(3), "") = "0", "启动审核", readValue(pubRead1.GetValue(3), ""))), String))
            rtbCheck.AppendText(System.Environment.NewLine)

            intRowView += 1
        End While
        Return True
    End Function

    ''' <summary>
    ''' Shared click handler for all six step buttons, showing only the history of the step stored
    ''' in the clicked button's Tag. An unused button has Tag "0", which filters on FLOWID=00.
    ''' </summary>
    Private Sub btnA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnA5.Click, btnA1.Click, btnA2.Click, btnA3.Click, btnA4.Click, btnA6.Click
        Dim myFlowsTag As String = ""

        myFlowsTag = readValue(CType(sender, Button).Tag, "")
        ' An empty tag clears the history instead of querying with no step filter.
        If myFlowsTag = "" Then
            rtbCheck.Text = ""
            Exit Sub
        End If

        Call reShowSay(MODID, BILLID, myFlowsTag)
        rtbCheck.SelectionStart = rtbCheck.Text.Length
        rtbCheck.ScrollToCaret()
    End Sub

    'Keeps only the digits of an id before it is placed in a query.
    Private Shared Function SqlId(ByVal value As String) As String
        ' Examples: "12a-3" gives "123", and "-5" gives "5". Nothing or "" gives "", so callers
        ' writing "MODH=0" & SqlId(x) still get "MODH=0".
        Dim sbId As New System.Text.StringBuilder()
        If value IsNot Nothing Then
            For Each ch As Char In value
                If ch >= "0"c AndAlso ch <= "9"c Then
                    sbId.Append(ch)
                End If
            Next
        End If
        Return sbId.ToString()
    End Function

End Class
