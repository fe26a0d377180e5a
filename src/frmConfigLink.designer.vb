<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigLink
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lstCandidateMain = New System.Windows.Forms.ListBox
        Me.cboCandidateSub = New System.Windows.Forms.ComboBox
        Me.btmBind = New System.Windows.Forms.Button
        Me.btnRemoveAll = New System.Windows.Forms.Button
        Me.btnRemove = New System.Windows.Forms.Button
        Me.btmAdd = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblCandidateSub = New System.Windows.Forms.Label
        Me.lsvLink = New System.Windows.Forms.ListView
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(352, 240)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(98, 28)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK(&O)"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(456, 240)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(98, 28)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "キャンセル(&C)"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lstCandidateMain
        '
        Me.lstCandidateMain.FormattingEnabled = True
        Me.lstCandidateMain.ItemHeight = 12
        Me.lstCandidateMain.Location = New System.Drawing.Point(12, 27)
        Me.lstCandidateMain.Name = "lstCandidateMain"
        Me.lstCandidateMain.Size = New System.Drawing.Size(158, 172)
        Me.lstCandidateMain.TabIndex = 2
        '
        'cboCandidateSub
        '
        Me.cboCandidateSub.FormattingEnabled = True
        Me.cboCandidateSub.Location = New System.Drawing.Point(212, 179)
        Me.cboCandidateSub.Name = "cboCandidateSub"
        Me.cboCandidateSub.Size = New System.Drawing.Size(167, 20)
        Me.cboCandidateSub.TabIndex = 4
        '
        'btmBind
        '
        Me.btmBind.Location = New System.Drawing.Point(385, 171)
        Me.btmBind.Name = "btmBind"
        Me.btmBind.Size = New System.Drawing.Size(98, 28)
        Me.btmBind.TabIndex = 5
        Me.btmBind.Text = "リンク(&L)"
        Me.btmBind.UseVisualStyleBackColor = True
        '
        'btnRemoveAll
        '
        Me.btnRemoveAll.Location = New System.Drawing.Point(176, 95)
        Me.btnRemoveAll.Name = "btnRemoveAll"
        Me.btnRemoveAll.Size = New System.Drawing.Size(30, 28)
        Me.btnRemoveAll.TabIndex = 6
        Me.btnRemoveAll.Text = "<<"
        Me.btnRemoveAll.UseVisualStyleBackColor = True
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(176, 61)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(30, 28)
        Me.btnRemove.TabIndex = 7
        Me.btnRemove.Text = "<"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'btmAdd
        '
        Me.btmAdd.Location = New System.Drawing.Point(176, 27)
        Me.btmAdd.Name = "btmAdd"
        Me.btmAdd.Size = New System.Drawing.Size(30, 28)
        Me.btmAdd.TabIndex = 8
        Me.btmAdd.Text = ">"
        Me.btmAdd.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 12)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "メイン(候補)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(210, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "リンク"
        '
        'lblCandidateSub
        '
        Me.lblCandidateSub.AutoSize = True
        Me.lblCandidateSub.Location = New System.Drawing.Point(210, 164)
        Me.lblCandidateSub.Name = "lblCandidateSub"
        Me.lblCandidateSub.Size = New System.Drawing.Size(56, 12)
        Me.lblCandidateSub.TabIndex = 11
        Me.lblCandidateSub.Text = "サブ(候補)"
        '
        'lsvLink
        '
        Me.lsvLink.Location = New System.Drawing.Point(212, 27)
        Me.lsvLink.MultiSelect = False
        Me.lsvLink.Name = "lsvLink"
        Me.lsvLink.Size = New System.Drawing.Size(342, 122)
        Me.lsvLink.TabIndex = 12
        Me.lsvLink.UseCompatibleStateImageBehavior = False
        '
        'frmConfigLink
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(566, 280)
        Me.Controls.Add(Me.lsvLink)
        Me.Controls.Add(Me.lblCandidateSub)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btmAdd)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnRemoveAll)
        Me.Controls.Add(Me.btmBind)
        Me.Controls.Add(Me.cboCandidateSub)
        Me.Controls.Add(Me.lstCandidateMain)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "locationLink", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = My.MySettings.Default.locationLink
        Me.Name = "frmConfigLink"
        Me.Text = "リンクの設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lstCandidateMain As System.Windows.Forms.ListBox
    Friend WithEvents cboCandidateSub As System.Windows.Forms.ComboBox
    Friend WithEvents btmBind As System.Windows.Forms.Button
    Friend WithEvents btnRemoveAll As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btmAdd As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCandidateSub As System.Windows.Forms.Label
    Friend WithEvents lsvLink As System.Windows.Forms.ListView
End Class
