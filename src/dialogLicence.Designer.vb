<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialogLicence
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBoxLicence = New System.Windows.Forms.TextBox()
        Me.ButtonAgree = New System.Windows.Forms.Button()
        Me.ButtonDecline = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TextBoxLicence
        '
        Me.TextBoxLicence.Location = New System.Drawing.Point(12, 12)
        Me.TextBoxLicence.Multiline = True
        Me.TextBoxLicence.Name = "TextBoxLicence"
        Me.TextBoxLicence.ReadOnly = True
        Me.TextBoxLicence.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxLicence.Size = New System.Drawing.Size(460, 200)
        Me.TextBoxLicence.TabIndex = 2
        Me.TextBoxLicence.TabStop = False
        Me.TextBoxLicence.Text = "使用許諾" & vbCrLf & vbCrLf & _
            "本サンプルプログラムは、キャプチャボードと画像処理ライブラリの使い方を示すための見本です。" & vbCrLf & _
            "1. 本プログラムの全部または一部を、お客様のアプリケーションの作成のために複製、改変して使用できます。" & vbCrLf & _
            "2. 本プログラムは現状のまま提供され、その動作、結果について一切の保証をしません。" & vbCrLf & _
            "3. 本プログラムの使用によって生じたいかなる損害についても、責任を負いません。" & vbCrLf & _
            "4. 本プログラムを単体で再配布、販売することはできません。" & vbCrLf & vbCrLf & _
            "以上に同意いただける場合のみ「同意する」を押してください。"
        '
        'ButtonAgree
        '
        Me.ButtonAgree.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonAgree.Location = New System.Drawing.Point(286, 222)
        Me.ButtonAgree.Name = "ButtonAgree"
        Me.ButtonAgree.Size = New System.Drawing.Size(90, 28)
        Me.ButtonAgree.TabIndex = 0
        Me.ButtonAgree.Text = "同意する"
        Me.ButtonAgree.UseVisualStyleBackColor = True
        '
        'ButtonDecline
        '
        Me.ButtonDecline.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonDecline.Location = New System.Drawing.Point(382, 222)
        Me.ButtonDecline.Name = "ButtonDecline"
        Me.ButtonDecline.Size = New System.Drawing.Size(90, 28)
        Me.ButtonDecline.TabIndex = 1
        Me.ButtonDecline.Text = "同意しない"
        Me.ButtonDecline.UseVisualStyleBackColor = True
        '
        'dialogLicence
        '
        Me.AcceptButton = Me.ButtonAgree
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButtonDecline
        Me.ClientSize = New System.Drawing.Size(484, 262)
        Me.Controls.Add(Me.TextBoxLicence)
        Me.Controls.Add(Me.ButtonAgree)
        Me.Controls.Add(Me.ButtonDecline)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialogLicence"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "使用許諾"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBoxLicence As System.Windows.Forms.TextBox
    Friend WithEvents ButtonAgree As System.Windows.Forms.Button
    Friend WithEvents ButtonDecline As System.Windows.Forms.Button
End Class
