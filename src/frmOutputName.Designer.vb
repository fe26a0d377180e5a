<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutputName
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
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rbtColval = New System.Windows.Forms.RadioButton
        Me.rbtAutono = New System.Windows.Forms.RadioButton
        Me.rbtLineno = New System.Windows.Forms.RadioButton
        Me.btnClose = New System.Windows.Forms.Button
        Me.txtStartno = New System.Windows.Forms.TextBox
        Me.lblStartno = New System.Windows.Forms.Label
        Me.lblPrefix = New System.Windows.Forms.Label
        Me.lblColname = New System.Windows.Forms.Label
        Me.cboColval = New System.Windows.Forms.ComboBox
        Me.txtPrefix = New System.Windows.Forms.TextBox
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbtColval)
        Me.GroupBox3.Controls.Add(Me.rbtAutono)
        Me.GroupBox3.Controls.Add(Me.rbtLineno)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(258, 56)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "命名ルール"
        '
        'rbtColval
        '
        Me.rbtColval.AutoSize = True
        Me.rbtColval.Location = New System.Drawing.Point(161, 29)
        Me.rbtColval.Name = "rbtColval"
        Me.rbtColval.Size = New System.Drawing.Size(81, 16)
        Me.rbtColval.TabIndex = 2
        Me.rbtColval.Text = "任意の項目"
        Me.rbtColval.UseVisualStyleBackColor = True
        '
        'rbtAutono
        '
        Me.rbtAutono.AutoSize = True
        Me.rbtAutono.Location = New System.Drawing.Point(92, 29)
        Me.rbtAutono.Name = "rbtAutono"
        Me.rbtAutono.Size = New System.Drawing.Size(47, 16)
        Me.rbtAutono.TabIndex = 1
        Me.rbtAutono.Text = "連番"
        Me.rbtAutono.UseVisualStyleBackColor = True
        '
        'rbtLineno
        '
        Me.rbtLineno.AutoSize = True
        Me.rbtLineno.Checked = True
        Me.rbtLineno.Location = New System.Drawing.Point(10, 29)
        Me.rbtLineno.Name = "rbtLineno"
        Me.rbtLineno.Size = New System.Drawing.Size(59, 16)
        Me.rbtLineno.TabIndex = 0
        Me.rbtLineno.TabStop = True
        Me.rbtLineno.Text = "行番号"
        Me.rbtLineno.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(306, 117)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(83, 30)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'txtStartno
        '
        Me.txtStartno.Location = New System.Drawing.Point(255, 80)
        Me.txtStartno.Name = "txtStartno"
        Me.txtStartno.Size = New System.Drawing.Size(47, 19)
        Me.txtStartno.TabIndex = 12
        '
        'lblStartno
        '
        Me.lblStartno.AutoSize = True
        Me.lblStartno.Location = New System.Drawing.Point(187, 83)
        Me.lblStartno.Name = "lblStartno"
        Me.lblStartno.Size = New System.Drawing.Size(53, 12)
        Me.lblStartno.TabIndex = 13
        Me.lblStartno.Text = "開始番号"
        '
        'lblPrefix
        '
        Me.lblPrefix.AutoSize = True
        Me.lblPrefix.Location = New System.Drawing.Point(20, 83)
        Me.lblPrefix.Name = "lblPrefix"
        Me.lblPrefix.Size = New System.Drawing.Size(62, 12)
        Me.lblPrefix.TabIndex = 14
        Me.lblPrefix.Text = "プレフィックス"
        '
        'lblColname
        '
        Me.lblColname.AutoSize = True
        Me.lblColname.Location = New System.Drawing.Point(187, 82)
        Me.lblColname.Name = "lblColname"
        Me.lblColname.Size = New System.Drawing.Size(29, 12)
        Me.lblColname.TabIndex = 15
        Me.lblColname.Text = "項目"
        '
        'cboColval
        '
        Me.cboColval.FormattingEnabled = True
        Me.cboColval.Location = New System.Drawing.Point(256, 79)
        Me.cboColval.Name = "cboColval"
        Me.cboColval.Size = New System.Drawing.Size(133, 20)
        Me.cboColval.TabIndex = 11
        '
        'txtPrefix
        '
        Me.txtPrefix.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "outputPrefix", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtPrefix.Location = New System.Drawing.Point(88, 80)
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.Size = New System.Drawing.Size(63, 19)
        Me.txtPrefix.TabIndex = 10
        Me.txtPrefix.Text = My.MySettings.Default.outputPrefix
        '
        'frmOutputName
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(401, 159)
        Me.Controls.Add(Me.lblColname)
        Me.Controls.Add(Me.lblPrefix)
        Me.Controls.Add(Me.lblStartno)
        Me.Controls.Add(Me.txtStartno)
        Me.Controls.Add(Me.cboColval)
        Me.Controls.Add(Me.txtPrefix)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox3)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "locationOutputName", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = My.MySettings.Default.LocationOutputName
        Me.Name = "frmOutputName"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "保存ファイル名の設定"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtColval As System.Windows.Forms.RadioButton
    Friend WithEvents rbtAutono As System.Windows.Forms.RadioButton
    Friend WithEvents rbtLineno As System.Windows.Forms.RadioButton
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtPrefix As System.Windows.Forms.TextBox
    Friend WithEvents cboColval As System.Windows.Forms.ComboBox
    Friend WithEvents txtStartno As System.Windows.Forms.TextBox
    Friend WithEvents lblStartno As System.Windows.Forms.Label
    Friend WithEvents lblPrefix As System.Windows.Forms.Label
    Friend WithEvents lblColname As System.Windows.Forms.Label
End Class
