<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DirectoryGroup
    Inherits System.Windows.Forms.UserControl

    'UserControl は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DirectoryGroup))
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblControlCounter = New System.Windows.Forms.Label()
        Me.lblGroupName = New System.Windows.Forms.Label()
        Me.cmdSetting = New System.Windows.Forms.PictureBox()
        Me.cmdSelected = New System.Windows.Forms.PictureBox()
        Me.cmdSetGroupName = New System.Windows.Forms.PictureBox()
        Me.cmdDelete = New System.Windows.Forms.PictureBox()
        Me.cmdAdd = New System.Windows.Forms.PictureBox()
        CType(Me.cmdSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdSetGroupName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.FlowLayoutPanel1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(2, 23)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(650, 168)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'lblControlCounter
        '
        Me.lblControlCounter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblControlCounter.BackColor = System.Drawing.SystemColors.Control
        Me.lblControlCounter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblControlCounter.Location = New System.Drawing.Point(549, 2)
        Me.lblControlCounter.Name = "lblControlCounter"
        Me.lblControlCounter.Size = New System.Drawing.Size(25, 19)
        Me.lblControlCounter.TabIndex = 3
        Me.lblControlCounter.Text = "0"
        Me.lblControlCounter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGroupName
        '
        Me.lblGroupName.AutoSize = True
        Me.lblGroupName.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGroupName.ForeColor = System.Drawing.Color.White
        Me.lblGroupName.Location = New System.Drawing.Point(22, 5)
        Me.lblGroupName.Name = "lblGroupName"
        Me.lblGroupName.Size = New System.Drawing.Size(97, 13)
        Me.lblGroupName.TabIndex = 5
        Me.lblGroupName.Text = "グループ名称"
        '
        'cmdSetting
        '
        Me.cmdSetting.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSetting.Image = CType(resources.GetObject("cmdSetting.Image"), System.Drawing.Image)
        Me.cmdSetting.Location = New System.Drawing.Point(615, 4)
        Me.cmdSetting.Name = "cmdSetting"
        Me.cmdSetting.Size = New System.Drawing.Size(16, 16)
        Me.cmdSetting.TabIndex = 7
        Me.cmdSetting.TabStop = False
        '
        'cmdSelected
        '
        Me.cmdSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSelected.Image = CType(resources.GetObject("cmdSelected.Image"), System.Drawing.Image)
        Me.cmdSelected.Location = New System.Drawing.Point(634, 4)
        Me.cmdSelected.Name = "cmdSelected"
        Me.cmdSelected.Size = New System.Drawing.Size(16, 16)
        Me.cmdSelected.TabIndex = 6
        Me.cmdSelected.TabStop = False
        '
        'cmdSetGroupName
        '
        Me.cmdSetGroupName.Image = CType(resources.GetObject("cmdSetGroupName.Image"), System.Drawing.Image)
        Me.cmdSetGroupName.Location = New System.Drawing.Point(6, 3)
        Me.cmdSetGroupName.Name = "cmdSetGroupName"
        Me.cmdSetGroupName.Size = New System.Drawing.Size(16, 16)
        Me.cmdSetGroupName.TabIndex = 4
        Me.cmdSetGroupName.TabStop = False
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.Location = New System.Drawing.Point(596, 4)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(16, 16)
        Me.cmdDelete.TabIndex = 2
        Me.cmdDelete.TabStop = False
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Image = CType(resources.GetObject("cmdAdd.Image"), System.Drawing.Image)
        Me.cmdAdd.Location = New System.Drawing.Point(577, 4)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(16, 16)
        Me.cmdAdd.TabIndex = 1
        Me.cmdAdd.TabStop = False
        '
        'DirectoryGroup
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls.Add(Me.lblGroupName)
        Me.Controls.Add(Me.cmdSetting)
        Me.Controls.Add(Me.cmdSelected)
        Me.Controls.Add(Me.cmdSetGroupName)
        Me.Controls.Add(Me.lblControlCounter)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(1)
        Me.Name = "DirectoryGroup"
        Me.Size = New System.Drawing.Size(655, 194)
        CType(Me.cmdSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdSelected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdSetGroupName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdAdd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents cmdAdd As System.Windows.Forms.PictureBox
    Friend WithEvents cmdDelete As System.Windows.Forms.PictureBox
    Friend WithEvents lblControlCounter As System.Windows.Forms.Label
    Friend WithEvents cmdSetGroupName As System.Windows.Forms.PictureBox
    Friend WithEvents lblGroupName As System.Windows.Forms.Label
    Friend WithEvents cmdSelected As System.Windows.Forms.PictureBox
    Friend WithEvents cmdSetting As System.Windows.Forms.PictureBox

End Class
