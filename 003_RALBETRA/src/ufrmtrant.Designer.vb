<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmTrant
    Inherits JalsaVio.ufrmTree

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
        Me.chkStore = New System.Windows.Forms.CheckBox()
        Me.pnlclient.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlclient
        '
        Me.pnlclient.Controls.Add(Me.chkStore)
        Me.pnlclient.Size = New System.Drawing.Size(973, 503)
        Me.pnlclient.Controls.SetChildIndex(Me.tvData, 0)
        Me.pnlclient.Controls.SetChildIndex(Me.chkStore, 0)
        '
        'tvData
        '
        Me.tvData.LineColor = System.Drawing.Color.Black
        Me.tvData.Size = New System.Drawing.Size(302, 499)
        '
        'chkStore
        '
        Me.chkStore.AutoSize = True
        Me.chkStore.Location = New System.Drawing.Point(394, 141)
        Me.chkStore.Name = "chkStore"
        Me.chkStore.Size = New System.Drawing.Size(107, 20)
        Me.chkStore.TabIndex = 10
        Me.chkStore.Text = "超级权限组"
        Me.chkStore.UseVisualStyleBackColor = True
        '
        'ufrmTrant
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.ClientSize = New System.Drawing.Size(973, 600)
        Me.Name = "ufrmClass"
        Me.Controls.SetChildIndex(Me.pnlclient, 0)
        Me.pnlclient.ResumeLayout(False)
        Me.pnlclient.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkStore As System.Windows.Forms.CheckBox
End Class
