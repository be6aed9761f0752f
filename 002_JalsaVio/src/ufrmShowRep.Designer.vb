<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmShowRep
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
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

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmShowRep))
        Me.rvView = New Microsoft.Reporting.WinForms.ReportViewer()
        Me.SuspendLayout()
        '
        'rvView
        '
        Me.rvView.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.rvView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rvView.Location = New System.Drawing.Point(0, 0)
        Me.rvView.Name = "rvView"
        Me.rvView.Size = New System.Drawing.Size(383, 259)
        Me.rvView.TabIndex = 2
        '
        'ufrmShowRep
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(383, 259)
        Me.Controls.Add(Me.rvView)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ufrmShowRep"
        Me.Text = "ufrmShowRep"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rvView As Microsoft.Reporting.WinForms.ReportViewer
End Class
