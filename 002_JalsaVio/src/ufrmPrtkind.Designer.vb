<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmPrtkind
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnNo = New System.Windows.Forms.Button
        Me.btnYes = New System.Windows.Forms.Button
        Me.grbMain = New System.Windows.Forms.GroupBox
        Me.rb_Prt5 = New System.Windows.Forms.RadioButton
        Me.rb_Prt4 = New System.Windows.Forms.RadioButton
        Me.rb_Prt3 = New System.Windows.Forms.RadioButton
        Me.rb_Prt2 = New System.Windows.Forms.RadioButton
        Me.rb_Prt1 = New System.Windows.Forms.RadioButton
        Me.Panel1.SuspendLayout()
        Me.grbMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnNo)
        Me.Panel1.Controls.Add(Me.btnYes)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 175)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(350, 36)
        Me.Panel1.TabIndex = 0
        '
        'btnNo
        '
        Me.btnNo.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnNo.Location = New System.Drawing.Point(237, 5)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(75, 27)
        Me.btnNo.TabIndex = 1
        Me.btnNo.Text = "取消Esc"
        Me.btnNo.UseVisualStyleBackColor = True
        '
        'btnYes
        '
        Me.btnYes.Location = New System.Drawing.Point(156, 5)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(75, 27)
        Me.btnYes.TabIndex = 0
        Me.btnYes.Text = "确定"
        Me.btnYes.UseVisualStyleBackColor = True
        '
        'grbMain
        '
        Me.grbMain.Controls.Add(Me.rb_Prt5)
        Me.grbMain.Controls.Add(Me.rb_Prt4)
        Me.grbMain.Controls.Add(Me.rb_Prt3)
        Me.grbMain.Controls.Add(Me.rb_Prt2)
        Me.grbMain.Controls.Add(Me.rb_Prt1)
        Me.grbMain.Location = New System.Drawing.Point(12, 12)
        Me.grbMain.Name = "grbMain"
        Me.grbMain.Size = New System.Drawing.Size(326, 147)
        Me.grbMain.TabIndex = 1
        Me.grbMain.TabStop = False
        Me.grbMain.Text = "输出选择"
        '
        'rb_Prt5
        '
        Me.rb_Prt5.AutoSize = True
        Me.rb_Prt5.Location = New System.Drawing.Point(54, 117)
        Me.rb_Prt5.Name = "rb_Prt5"
        Me.rb_Prt5.Size = New System.Drawing.Size(14, 13)
        Me.rb_Prt5.TabIndex = 6
        Me.rb_Prt5.TabStop = True
        Me.rb_Prt5.UseVisualStyleBackColor = True
        '
        'rb_Prt4
        '
        Me.rb_Prt4.AutoSize = True
        Me.rb_Prt4.Location = New System.Drawing.Point(54, 95)
        Me.rb_Prt4.Name = "rb_Prt4"
        Me.rb_Prt4.Size = New System.Drawing.Size(14, 13)
        Me.rb_Prt4.TabIndex = 5
        Me.rb_Prt4.TabStop = True
        Me.rb_Prt4.UseVisualStyleBackColor = True
        '
        'rb_Prt3
        '
        Me.rb_Prt3.AutoSize = True
        Me.rb_Prt3.Location = New System.Drawing.Point(54, 73)
        Me.rb_Prt3.Name = "rb_Prt3"
        Me.rb_Prt3.Size = New System.Drawing.Size(14, 13)
        Me.rb_Prt3.TabIndex = 4
        Me.rb_Prt3.TabStop = True
        Me.rb_Prt3.UseVisualStyleBackColor = True
        '
        'rb_Prt2
        '
        Me.rb_Prt2.AutoSize = True
        Me.rb_Prt2.Location = New System.Drawing.Point(54, 51)
        Me.rb_Prt2.Name = "rb_Prt2"
        Me.rb_Prt2.Size = New System.Drawing.Size(14, 13)
        Me.rb_Prt2.TabIndex = 3
        Me.rb_Prt2.TabStop = True
        Me.rb_Prt2.UseVisualStyleBackColor = True
        '
        'rb_Prt1
        '
        Me.rb_Prt1.AutoSize = True
        Me.rb_Prt1.Checked = True
        Me.rb_Prt1.Location = New System.Drawing.Point(54, 29)
        Me.rb_Prt1.Name = "rb_Prt1"
        Me.rb_Prt1.Size = New System.Drawing.Size(14, 13)
        Me.rb_Prt1.TabIndex = 2
        Me.rb_Prt1.TabStop = True
        Me.rb_Prt1.UseVisualStyleBackColor = True
        '
        'ufrmPrtkind
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnNo
        Me.ClientSize = New System.Drawing.Size(350, 211)
        Me.Controls.Add(Me.grbMain)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ufrmPrtkind"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "打印选项"
        Me.Panel1.ResumeLayout(False)
        Me.grbMain.ResumeLayout(False)
        Me.grbMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnNo As System.Windows.Forms.Button
    Friend WithEvents btnYes As System.Windows.Forms.Button
    Friend WithEvents grbMain As System.Windows.Forms.GroupBox
    Friend WithEvents rb_Prt5 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Prt4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Prt3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Prt2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Prt1 As System.Windows.Forms.RadioButton
End Class
