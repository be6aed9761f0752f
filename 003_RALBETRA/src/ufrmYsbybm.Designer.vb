<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmYsbybm
    Inherits JalsaVio.ufrmCommon

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbKMMC = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numJE = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbKZFS = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbZCYZ = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbBM = New System.Windows.Forms.ComboBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.numJE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.Text = "预算科目:"
        Me.lbKMMC.Location = New System.Drawing.Point(108, 15)
        Me.lbKMMC.Size = New System.Drawing.Size(200, 20)
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.Text = "预算金额:"
        Me.numJE.DecimalPlaces = 2
        Me.numJE.Location = New System.Drawing.Point(108, 42)
        Me.numJE.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.numJE.Name = "numJE"
        Me.numJE.Size = New System.Drawing.Size(200, 21)
        Me.numJE.TabIndex = 0
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.Text = "报销验证:"
        Me.cmbKZFS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKZFS.Location = New System.Drawing.Point(108, 72)
        Me.cmbKZFS.Name = "cmbKZFS"
        Me.cmbKZFS.Size = New System.Drawing.Size(200, 20)
        Me.cmbKZFS.TabIndex = 1
        Me.Label4.Location = New System.Drawing.Point(12, 105)
        Me.Label4.Size = New System.Drawing.Size(90, 20)
        Me.Label4.Text = "预算使用原则:"
        Me.cmbZCYZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZCYZ.Location = New System.Drawing.Point(108, 102)
        Me.cmbZCYZ.Name = "cmbZCYZ"
        Me.cmbZCYZ.Size = New System.Drawing.Size(200, 20)
        Me.cmbZCYZ.TabIndex = 2
        Me.Label5.Location = New System.Drawing.Point(12, 135)
        Me.Label5.Size = New System.Drawing.Size(90, 20)
        Me.Label5.Text = "所属部门:"
        Me.cmbBM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBM.Location = New System.Drawing.Point(108, 132)
        Me.cmbBM.Name = "cmbBM"
        Me.cmbBM.Size = New System.Drawing.Size(200, 20)
        Me.cmbBM.TabIndex = 3
        Me.btnOk.Location = New System.Drawing.Point(108, 170)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(90, 28)
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = "确定"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(218, 170)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "取消"
        Me.AcceptButton = Me.btnOk
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(330, 212)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.lbKMMC, Me.Label2, Me.numJE, Me.Label3, Me.cmbKZFS, Me.Label4, Me.cmbZCYZ, Me.Label5, Me.cmbBM, Me.btnOk, Me.btnCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ufrmYsbybm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "初始化预算"
        CType(Me.numJE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbKMMC As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numJE As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbKZFS As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbZCYZ As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbBM As System.Windows.Forms.ComboBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
