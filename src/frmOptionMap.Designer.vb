<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptionMap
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rdoGoogle = New System.Windows.Forms.RadioButton
        Me.rdoYahoo = New System.Windows.Forms.RadioButton
        Me.rdoBing = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtExeName = New System.Windows.Forms.TextBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdoGoogle)
        Me.GroupBox1.Controls.Add(Me.rdoYahoo)
        Me.GroupBox1.Controls.Add(Me.rdoBing)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtExeName)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(500, 130)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "地図"
        '
        'rdoGoogle
        '
        Me.rdoGoogle.AutoSize = True
        Me.rdoGoogle.Location = New System.Drawing.Point(17, 30)
        Me.rdoGoogle.Name = "rdoGoogle"
        Me.rdoGoogle.TabIndex = 1
        Me.rdoGoogle.Text = "Google マップ"
        '
        'rdoYahoo
        '
        Me.rdoYahoo.AutoSize = True
        Me.rdoYahoo.Location = New System.Drawing.Point(167, 30)
        Me.rdoYahoo.Name = "rdoYahoo"
        Me.rdoYahoo.TabIndex = 2
        Me.rdoYahoo.Text = "Yahoo!地図"
        '
        'rdoBing
        '
        Me.rdoBing.AutoSize = True
        Me.rdoBing.Location = New System.Drawing.Point(317, 30)
        Me.rdoBing.Name = "rdoBing"
        Me.rdoBing.TabIndex = 3
        Me.rdoBing.Text = "Bing Maps"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "表示プログラム"
        '
        'txtExeName
        '
        Me.txtExeName.Location = New System.Drawing.Point(120, 72)
        Me.txtExeName.Name = "txtExeName"
        Me.txtExeName.Size = New System.Drawing.Size(360, 22)
        Me.txtExeName.TabIndex = 4
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(518, 19)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(103, 42)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "保存(&S)"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(518, 81)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(103, 42)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "キャンセル"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmOptionMap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 154)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptionMap"
        Me.Text = "地図設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoGoogle As System.Windows.Forms.RadioButton
    Friend WithEvents rdoYahoo As System.Windows.Forms.RadioButton
    Friend WithEvents rdoBing As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtExeName As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
