<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmAuditDlg
    Inherits JalsaVio.ufrmCommon

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmAuditDlg))
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.rbNo = New System.Windows.Forms.RadioButton()
        Me.rbYes = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlCheck = New System.Windows.Forms.Panel()
        Me.pnlFlowClient = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rtbCheck = New System.Windows.Forms.RichTextBox()
        Me.pnlFlow = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnA6 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnA5 = New System.Windows.Forms.Button()
        Me.btnA4 = New System.Windows.Forms.Button()
        Me.btnA3 = New System.Windows.Forms.Button()
        Me.btnA2 = New System.Windows.Forms.Button()
        Me.btnA1 = New System.Windows.Forms.Button()
        Me.btnLook = New System.Windows.Forms.Button()
        Me.lbResult = New System.Windows.Forms.Label()
        Me.txtMemo = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnNo = New System.Windows.Forms.Button()
        Me.btnYes = New System.Windows.Forms.Button()
        Me.pnlTop.SuspendLayout
        Me.Panel1.SuspendLayout
        Me.pnlCheck.SuspendLayout
        Me.pnlFlowClient.SuspendLayout
        Me.pnlFlow.SuspendLayout
        Me.Panel2.SuspendLayout
        Me.SuspendLayout
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.rbNo)
        Me.pnlTop.Controls.Add(Me.rbYes)
        resources.ApplyResources(Me.pnlTop, "pnlTop")
        Me.pnlTop.Name = "pnlTop"
        '
        'rbNo
        '
        resources.ApplyResources(Me.rbNo, "rbNo")
        Me.rbNo.Name = "rbNo"
        Me.rbNo.TabStop = true
        Me.rbNo.UseVisualStyleBackColor = true
        '
        'rbYes
        '
        resources.ApplyResources(Me.rbYes, "rbYes")
        Me.rbYes.Checked = true
        Me.rbYes.Name = "rbYes"
        Me.rbYes.TabStop = true
        Me.rbYes.UseVisualStyleBackColor = true
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pnlCheck)
        Me.Panel1.Controls.Add(Me.btnLook)
        Me.Panel1.Controls.Add(Me.lbResult)
        Me.Panel1.Controls.Add(Me.txtMemo)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'pnlCheck
        '
        Me.pnlCheck.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCheck.Controls.Add(Me.pnlFlowClient)
        Me.pnlCheck.Controls.Add(Me.pnlFlow)
        resources.ApplyResources(Me.pnlCheck, "pnlCheck")
        Me.pnlCheck.Name = "pnlCheck"
        '
        'pnlFlowClient
        '
        Me.pnlFlowClient.Controls.Add(Me.Label6)
        Me.pnlFlowClient.Controls.Add(Me.rtbCheck)
        resources.ApplyResources(Me.pnlFlowClient, "pnlFlowClient")
        Me.pnlFlowClient.Name = "pnlFlowClient"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'rtbCheck
        '
        Me.rtbCheck.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.rtbCheck, "rtbCheck")
        Me.rtbCheck.Name = "rtbCheck"
        Me.rtbCheck.ReadOnly = true
        '
        'pnlFlow
        '
        Me.pnlFlow.Controls.Add(Me.Label5)
        Me.pnlFlow.Controls.Add(Me.btnA6)
        Me.pnlFlow.Controls.Add(Me.Label4)
        Me.pnlFlow.Controls.Add(Me.Label3)
        Me.pnlFlow.Controls.Add(Me.Label2)
        Me.pnlFlow.Controls.Add(Me.Label1)
        Me.pnlFlow.Controls.Add(Me.btnA5)
        Me.pnlFlow.Controls.Add(Me.btnA4)
        Me.pnlFlow.Controls.Add(Me.btnA3)
        Me.pnlFlow.Controls.Add(Me.btnA2)
        Me.pnlFlow.Controls.Add(Me.btnA1)
        resources.ApplyResources(Me.pnlFlow, "pnlFlow")
        Me.pnlFlow.Name = "pnlFlow"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'btnA6
        '
        resources.ApplyResources(Me.btnA6, "btnA6")
        Me.btnA6.ForeColor = System.Drawing.Color.Gray
        Me.btnA6.Name = "btnA6"
        Me.btnA6.UseVisualStyleBackColor = true
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'btnA5
        '
        resources.ApplyResources(Me.btnA5, "btnA5")
        Me.btnA5.ForeColor = System.Drawing.Color.Gray
        Me.btnA5.Name = "btnA5"
        Me.btnA5.UseVisualStyleBackColor = true
        '
        'btnA4
        '
        resources.ApplyResources(Me.btnA4, "btnA4")
        Me.btnA4.ForeColor = System.Drawing.Color.Gray
        Me.btnA4.Name = "btnA4"
        Me.btnA4.UseVisualStyleBackColor = true
        '
        'btnA3
        '
        resources.ApplyResources(Me.btnA3, "btnA3")
        Me.btnA3.ForeColor = System.Drawing.Color.Gray
        Me.btnA3.Name = "btnA3"
        Me.btnA3.UseVisualStyleBackColor = true
        '
        'btnA2
        '
        resources.ApplyResources(Me.btnA2, "btnA2")
        Me.btnA2.ForeColor = System.Drawing.Color.Gray
        Me.btnA2.Name = "btnA2"
        Me.btnA2.UseVisualStyleBackColor = true
        '
        'btnA1
        '
        resources.ApplyResources(Me.btnA1, "btnA1")
        Me.btnA1.ForeColor = System.Drawing.Color.Gray
        Me.btnA1.Name = "btnA1"
        Me.btnA1.UseVisualStyleBackColor = true
        '
        'btnLook
        '
        resources.ApplyResources(Me.btnLook, "btnLook")
        Me.btnLook.Name = "btnLook"
        Me.btnLook.UseVisualStyleBackColor = true
        '
        'lbResult
        '
        resources.ApplyResources(Me.lbResult, "lbResult")
        Me.lbResult.Name = "lbResult"
        '
        'txtMemo
        '
        resources.ApplyResources(Me.txtMemo, "txtMemo")
        Me.txtMemo.Name = "txtMemo"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnNo)
        Me.Panel2.Controls.Add(Me.btnYes)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'btnNo
        '
        Me.btnNo.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnNo, "btnNo")
        Me.btnNo.Name = "btnNo"
        Me.btnNo.UseVisualStyleBackColor = true
        '
        'btnYes
        '
        resources.ApplyResources(Me.btnYes, "btnYes")
        Me.btnYes.Name = "btnYes"
        Me.btnYes.UseVisualStyleBackColor = true
        '
        'ufrmAuditDlg
        '
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnNo
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlTop)
        Me.ForeColor = System.Drawing.Color.Black
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "ufrmAuditDlg"
        Me.ShowInTaskbar = false
        Me.pnlTop.ResumeLayout(false)
        Me.pnlTop.PerformLayout
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        Me.pnlCheck.ResumeLayout(false)
        Me.pnlFlowClient.ResumeLayout(false)
        Me.pnlFlow.ResumeLayout(false)
        Me.pnlFlow.PerformLayout
        Me.Panel2.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents rbNo As System.Windows.Forms.RadioButton
    Friend WithEvents rbYes As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbResult As System.Windows.Forms.Label
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnNo As System.Windows.Forms.Button
    Friend WithEvents btnYes As System.Windows.Forms.Button
    Friend WithEvents pnlCheck As System.Windows.Forms.Panel
    Friend WithEvents pnlFlowClient As System.Windows.Forms.Panel
    Friend WithEvents rtbCheck As System.Windows.Forms.RichTextBox
    Friend WithEvents pnlFlow As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnA5 As System.Windows.Forms.Button
    Friend WithEvents btnA4 As System.Windows.Forms.Button
    Friend WithEvents btnA3 As System.Windows.Forms.Button
    Friend WithEvents btnA2 As System.Windows.Forms.Button
    Friend WithEvents btnA1 As System.Windows.Forms.Button
    Friend WithEvents btnLook As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnA6 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
