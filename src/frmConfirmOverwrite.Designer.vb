<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfirmOverwrite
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
        Me.lblMsg1 = New System.Windows.Forms.Label()
        Me.lblMsg2 = New System.Windows.Forms.Label()
        Me.btnYes = New System.Windows.Forms.Button()
        Me.btnNo = New System.Windows.Forms.Button()
        Me.btnAllYes = New System.Windows.Forms.Button()
        Me.btnAllNo = New System.Windows.Forms.Button()
        Me.btnRename = New System.Windows.Forms.Button()
        Me.btnAllRename = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMsg1
        '
        Me.lblMsg1.AutoSize = True
        Me.lblMsg1.Location = New System.Drawing.Point(64, 21)
        Me.lblMsg1.Name = "lblMsg1"
        Me.lblMsg1.Size = New System.Drawing.Size(224, 12)
        Me.lblMsg1.TabIndex = 0
        Me.lblMsg1.Text = "このフォルダには既に'sample.txt'が存在します。"
        '
        'lblMsg2
        '
        Me.lblMsg2.AutoSize = True
        Me.lblMsg2.Location = New System.Drawing.Point(64, 48)
        Me.lblMsg2.Name = "lblMsg2"
        Me.lblMsg2.Size = New System.Drawing.Size(239, 12)
        Me.lblMsg2.TabIndex = 1
        Me.lblMsg2.Text = "現在のファイルに新しいファイルを上書きしますか？"
        '
        'btnYes
        '
        Me.btnYes.Location = New System.Drawing.Point(12, 86)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(80, 31)
        Me.btnYes.TabIndex = 3
        Me.btnYes.Text = "はい"
        Me.btnYes.UseVisualStyleBackColor = True
        '
        'btnNo
        '
        Me.btnNo.Location = New System.Drawing.Point(98, 86)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(80, 31)
        Me.btnNo.TabIndex = 4
        Me.btnNo.Text = "いいえ"
        Me.btnNo.UseVisualStyleBackColor = True
        '
        'btnAllYes
        '
        Me.btnAllYes.Location = New System.Drawing.Point(193, 86)
        Me.btnAllYes.Name = "btnAllYes"
        Me.btnAllYes.Size = New System.Drawing.Size(80, 31)
        Me.btnAllYes.TabIndex = 5
        Me.btnAllYes.Text = "すべてはい"
        Me.btnAllYes.UseVisualStyleBackColor = True
        '
        'btnAllNo
        '
        Me.btnAllNo.Location = New System.Drawing.Point(279, 86)
        Me.btnAllNo.Name = "btnAllNo"
        Me.btnAllNo.Size = New System.Drawing.Size(80, 31)
        Me.btnAllNo.TabIndex = 6
        Me.btnAllNo.Text = "すべていいえ"
        Me.btnAllNo.UseVisualStyleBackColor = True
        '
        'btnRename
        '
        Me.btnRename.Location = New System.Drawing.Point(75, 123)
        Me.btnRename.Name = "btnRename"
        Me.btnRename.Size = New System.Drawing.Size(103, 31)
        Me.btnRename.TabIndex = 7
        Me.btnRename.Text = "名前を変えて保存"
        Me.btnRename.UseVisualStyleBackColor = True
        '
        'btnAllRename
        '
        Me.btnAllRename.Location = New System.Drawing.Point(225, 123)
        Me.btnAllRename.Name = "btnAllRename"
        Me.btnAllRename.Size = New System.Drawing.Size(134, 31)
        Me.btnAllRename.TabIndex = 8
        Me.btnAllRename.Text = "すべて名前を変えて保存"
        Me.btnAllRename.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(372, 86)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 31)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.TXT
        Me.PictureBox1.Location = New System.Drawing.Point(10, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'frmConfirmOverwrite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 174)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAllRename)
        Me.Controls.Add(Me.btnRename)
        Me.Controls.Add(Me.btnAllNo)
        Me.Controls.Add(Me.btnAllYes)
        Me.Controls.Add(Me.btnNo)
        Me.Controls.Add(Me.btnYes)
        Me.Controls.Add(Me.lblMsg2)
        Me.Controls.Add(Me.lblMsg1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "LocatinConfirmOverwrite", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = My.MySettings.Default.LocatinConfirmOverwrite
        Me.Name = "frmConfirmOverwrite"
        Me.Text = "ファイルの上書確認"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMsg1 As System.Windows.Forms.Label
    Friend WithEvents lblMsg2 As System.Windows.Forms.Label
    Friend WithEvents btnYes As System.Windows.Forms.Button
    Friend WithEvents btnNo As System.Windows.Forms.Button
    Friend WithEvents btnAllYes As System.Windows.Forms.Button
    Friend WithEvents btnAllNo As System.Windows.Forms.Button
    Friend WithEvents btnRename As System.Windows.Forms.Button
    Friend WithEvents btnAllRename As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox


End Class
