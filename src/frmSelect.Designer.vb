<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelect
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Visual Studio のフォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Visual Studio のフォーム デザイナーで必要です。
    'Visual Studio のフォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rdoTyp5 = New System.Windows.Forms.RadioButton()
        Me.rdoTyp3 = New System.Windows.Forms.RadioButton()
        Me.lblMaisuu5 = New System.Windows.Forms.Label()
        Me.lblMaisuu3 = New System.Windows.Forms.Label()
        Me.btnYes = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'rdoTyp5
        '
        Me.rdoTyp5.Checked = True
        Me.rdoTyp5.Location = New System.Drawing.Point(24, 20)
        Me.rdoTyp5.Name = "rdoTyp5"
        Me.rdoTyp5.Size = New System.Drawing.Size(160, 24)
        Me.rdoTyp5.TabIndex = 0
        Me.rdoTyp5.TabStop = True
        Me.rdoTyp5.Text = "５列 (１頁 530 行)"
        '
        'rdoTyp3
        '
        Me.rdoTyp3.Location = New System.Drawing.Point(24, 52)
        Me.rdoTyp3.Name = "rdoTyp3"
        Me.rdoTyp3.Size = New System.Drawing.Size(160, 24)
        Me.rdoTyp3.TabIndex = 1
        Me.rdoTyp3.Text = "３列 (１頁 195 行)"
        '
        'lblMaisuu5
        '
        Me.lblMaisuu5.Location = New System.Drawing.Point(192, 20)
        Me.lblMaisuu5.Name = "lblMaisuu5"
        Me.lblMaisuu5.Size = New System.Drawing.Size(96, 24)
        Me.lblMaisuu5.TabIndex = 2
        Me.lblMaisuu5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaisuu3
        '
        Me.lblMaisuu3.Location = New System.Drawing.Point(192, 52)
        Me.lblMaisuu3.Name = "lblMaisuu3"
        Me.lblMaisuu3.Size = New System.Drawing.Size(96, 24)
        Me.lblMaisuu3.TabIndex = 3
        Me.lblMaisuu3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnYes
        '
        Me.btnYes.Location = New System.Drawing.Point(56, 96)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(88, 32)
        Me.btnYes.TabIndex = 4
        Me.btnYes.Text = "はい"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(160, 96)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 32)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "キャンセル"
        '
        'frmSelect
        '
        Me.AcceptButton = Me.btnYes
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(304, 144)
        Me.Controls.Add(Me.rdoTyp5)
        Me.Controls.Add(Me.rdoTyp3)
        Me.Controls.Add(Me.lblMaisuu5)
        Me.Controls.Add(Me.lblMaisuu3)
        Me.Controls.Add(Me.btnYes)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelect"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "帳票の選択"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rdoTyp5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoTyp3 As System.Windows.Forms.RadioButton
    Friend WithEvents lblMaisuu5 As System.Windows.Forms.Label
    Friend WithEvents lblMaisuu3 As System.Windows.Forms.Label
    Friend WithEvents btnYes As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
