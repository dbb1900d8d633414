<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGroupSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGroupSetting))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMinLine = New ZenvaVex.CustomControl.cctTextBox
        Me.txtMaxLine = New ZenvaVex.CustomControl.cctTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdEntry = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblGroupName = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.optRed = New System.Windows.Forms.RadioButton
        Me.optBlue = New System.Windows.Forms.RadioButton
        Me.optPurple = New System.Windows.Forms.RadioButton
        Me.optGreen = New System.Windows.Forms.RadioButton
        Me.optCyan = New System.Windows.Forms.RadioButton
        Me.optGray = New System.Windows.Forms.RadioButton
        Me.optGold = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "表示行数"
        '
        'txtMinLine
        '
        Me.txtMinLine.BlackList = ""
        Me.txtMinLine.clrError = System.Drawing.Color.Pink
        Me.txtMinLine.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtMinLine.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtMinLine.FormatString = ""
        Me.txtMinLine.Location = New System.Drawing.Point(120, 109)
        Me.txtMinLine.MaxDate = New Date(9999, 12, 31, 0, 0, 0, 0)
        Me.txtMinLine.MaxFigure = 2
        Me.txtMinLine.MaxLength = 3
        Me.txtMinLine.MaxTime = New Date(1, 1, 1, 23, 59, 59, 0)
        Me.txtMinLine.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtMinLine.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.txtMinLine.MinTime = New Date(CType(0, Long))
        Me.txtMinLine.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtMinLine.Name = "txtMinLine"
        Me.txtMinLine.Size = New System.Drawing.Size(28, 20)
        Me.txtMinLine.StyleMode = ZenvaVex.CustomControl.cctTextBox.genm_StyleMode.NUMBER
        Me.txtMinLine.TabIndex = 2
        Me.txtMinLine.Text = "1"
        Me.txtMinLine.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMinLine.Value = "1"
        Me.txtMinLine.WhiteList = ""
        '
        'txtMaxLine
        '
        Me.txtMaxLine.BlackList = ""
        Me.txtMaxLine.clrError = System.Drawing.Color.Pink
        Me.txtMaxLine.clrGotFocus = System.Drawing.Color.Yellow
        Me.txtMaxLine.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        Me.txtMaxLine.FormatString = ""
        Me.txtMaxLine.Location = New System.Drawing.Point(178, 109)
        Me.txtMaxLine.MaxDate = New Date(9999, 12, 31, 0, 0, 0, 0)
        Me.txtMaxLine.MaxFigure = 2
        Me.txtMaxLine.MaxLength = 3
        Me.txtMaxLine.MaxTime = New Date(1, 1, 1, 23, 59, 59, 0)
        Me.txtMaxLine.MaxValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.txtMaxLine.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.txtMaxLine.MinTime = New Date(CType(0, Long))
        Me.txtMaxLine.MinValue = New Decimal(New Integer() {3, 0, 0, 0})
        Me.txtMaxLine.Name = "txtMaxLine"
        Me.txtMaxLine.Size = New System.Drawing.Size(28, 20)
        Me.txtMaxLine.StyleMode = ZenvaVex.CustomControl.cctTextBox.genm_StyleMode.NUMBER
        Me.txtMaxLine.TabIndex = 3
        Me.txtMaxLine.Text = "10"
        Me.txtMaxLine.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMaxLine.Value = "10"
        Me.txtMaxLine.WhiteList = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(154, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "～"
        '
        'cmdEntry
        '
        Me.cmdEntry.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdEntry.Location = New System.Drawing.Point(15, 155)
        Me.cmdEntry.Name = "cmdEntry"
        Me.cmdEntry.Size = New System.Drawing.Size(52, 23)
        Me.cmdEntry.TabIndex = 5
        Me.cmdEntry.Text = "設定"
        Me.cmdEntry.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.CausesValidation = False
        Me.cmdCancel.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(224, 155)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(76, 23)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "キャンセル"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "グループ名"
        '
        'lblGroupName
        '
        Me.lblGroupName.AutoSize = True
        Me.lblGroupName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGroupName.Location = New System.Drawing.Point(117, 21)
        Me.lblGroupName.Name = "lblGroupName"
        Me.lblGroupName.Size = New System.Drawing.Size(67, 13)
        Me.lblGroupName.TabIndex = 8
        Me.lblGroupName.Text = "表示行数"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "テーマカラー"
        '
        'optRed
        '
        Me.optRed.AutoSize = True
        Me.optRed.BackColor = System.Drawing.Color.Red
        Me.optRed.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optRed.ForeColor = System.Drawing.Color.White
        Me.optRed.Location = New System.Drawing.Point(120, 46)
        Me.optRed.Name = "optRed"
        Me.optRed.Size = New System.Drawing.Size(40, 17)
        Me.optRed.TabIndex = 10
        Me.optRed.Text = "　"
        Me.optRed.UseVisualStyleBackColor = False
        '
        'optBlue
        '
        Me.optBlue.AutoSize = True
        Me.optBlue.BackColor = System.Drawing.Color.Blue
        Me.optBlue.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optBlue.ForeColor = System.Drawing.Color.White
        Me.optBlue.Location = New System.Drawing.Point(167, 46)
        Me.optBlue.Name = "optBlue"
        Me.optBlue.Size = New System.Drawing.Size(40, 17)
        Me.optBlue.TabIndex = 11
        Me.optBlue.Text = "　"
        Me.optBlue.UseVisualStyleBackColor = False
        '
        'optPurple
        '
        Me.optPurple.AutoSize = True
        Me.optPurple.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.optPurple.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optPurple.ForeColor = System.Drawing.Color.White
        Me.optPurple.Location = New System.Drawing.Point(260, 46)
        Me.optPurple.Name = "optPurple"
        Me.optPurple.Size = New System.Drawing.Size(40, 17)
        Me.optPurple.TabIndex = 13
        Me.optPurple.Text = "　"
        Me.optPurple.UseVisualStyleBackColor = False
        '
        'optGreen
        '
        Me.optGreen.AutoSize = True
        Me.optGreen.BackColor = System.Drawing.Color.Green
        Me.optGreen.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optGreen.ForeColor = System.Drawing.Color.White
        Me.optGreen.Location = New System.Drawing.Point(213, 46)
        Me.optGreen.Name = "optGreen"
        Me.optGreen.Size = New System.Drawing.Size(40, 17)
        Me.optGreen.TabIndex = 12
        Me.optGreen.Text = "　"
        Me.optGreen.UseVisualStyleBackColor = False
        '
        'optCyan
        '
        Me.optCyan.AutoSize = True
        Me.optCyan.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.optCyan.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optCyan.ForeColor = System.Drawing.Color.White
        Me.optCyan.Location = New System.Drawing.Point(213, 69)
        Me.optCyan.Name = "optCyan"
        Me.optCyan.Size = New System.Drawing.Size(40, 17)
        Me.optCyan.TabIndex = 16
        Me.optCyan.Text = "　"
        Me.optCyan.UseVisualStyleBackColor = False
        '
        'optGray
        '
        Me.optGray.AutoSize = True
        Me.optGray.BackColor = System.Drawing.Color.Gray
        Me.optGray.Checked = True
        Me.optGray.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optGray.ForeColor = System.Drawing.Color.White
        Me.optGray.Location = New System.Drawing.Point(167, 69)
        Me.optGray.Name = "optGray"
        Me.optGray.Size = New System.Drawing.Size(40, 17)
        Me.optGray.TabIndex = 15
        Me.optGray.TabStop = True
        Me.optGray.Text = "　"
        Me.optGray.UseVisualStyleBackColor = False
        '
        'optGold
        '
        Me.optGold.AutoSize = True
        Me.optGold.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.optGold.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optGold.ForeColor = System.Drawing.Color.White
        Me.optGold.Location = New System.Drawing.Point(120, 69)
        Me.optGold.Name = "optGold"
        Me.optGold.Size = New System.Drawing.Size(40, 17)
        Me.optGold.TabIndex = 14
        Me.optGold.Text = "　"
        Me.optGold.UseVisualStyleBackColor = False
        '
        'frmGroupSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(319, 190)
        Me.ControlBox = False
        Me.Controls.Add(Me.optCyan)
        Me.Controls.Add(Me.optGray)
        Me.Controls.Add(Me.optGold)
        Me.Controls.Add(Me.optPurple)
        Me.Controls.Add(Me.optGreen)
        Me.Controls.Add(Me.optBlue)
        Me.Controls.Add(Me.optRed)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblGroupName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdEntry)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtMaxLine)
        Me.Controls.Add(Me.txtMinLine)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmGroupSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "グループ設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMinLine As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents txtMaxLine As ZenvaVex.CustomControl.cctTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdEntry As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblGroupName As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents optRed As System.Windows.Forms.RadioButton
    Friend WithEvents optBlue As System.Windows.Forms.RadioButton
    Friend WithEvents optPurple As System.Windows.Forms.RadioButton
    Friend WithEvents optGreen As System.Windows.Forms.RadioButton
    Friend WithEvents optCyan As System.Windows.Forms.RadioButton
    Friend WithEvents optGray As System.Windows.Forms.RadioButton
    Friend WithEvents optGold As System.Windows.Forms.RadioButton
End Class
