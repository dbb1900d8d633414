<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DirectoryBar
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DirectoryBar))
        Me.lblDirectoryName = New System.Windows.Forms.Label
        Me.lblPath = New System.Windows.Forms.Label
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.cmdSelected = New System.Windows.Forms.PictureBox
        Me.cmdSetPath = New System.Windows.Forms.PictureBox
        Me.cmdSetName = New System.Windows.Forms.PictureBox
        Me.cmdEdit = New System.Windows.Forms.PictureBox
        Me.txtEdit = New System.Windows.Forms.TextBox
        CType(Me.cmdSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdSetPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdSetName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDirectoryName
        '
        Me.lblDirectoryName.AllowDrop = True
        Me.lblDirectoryName.AutoSize = True
        Me.lblDirectoryName.Location = New System.Drawing.Point(20, 4)
        Me.lblDirectoryName.Name = "lblDirectoryName"
        Me.lblDirectoryName.Size = New System.Drawing.Size(105, 13)
        Me.lblDirectoryName.TabIndex = 1
        Me.lblDirectoryName.Text = "フォルダー名称"
        '
        'lblPath
        '
        Me.lblPath.AllowDrop = True
        Me.lblPath.AutoSize = True
        Me.lblPath.Location = New System.Drawing.Point(222, 4)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(35, 13)
        Me.lblPath.TabIndex = 3
        Me.lblPath.Text = "パス"
        '
        'cmdSelected
        '
        Me.cmdSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSelected.Image = CType(resources.GetObject("cmdSelected.Image"), System.Drawing.Image)
        Me.cmdSelected.Location = New System.Drawing.Point(612, 2)
        Me.cmdSelected.Name = "cmdSelected"
        Me.cmdSelected.Size = New System.Drawing.Size(16, 16)
        Me.cmdSelected.TabIndex = 4
        Me.cmdSelected.TabStop = False
        '
        'cmdSetPath
        '
        Me.cmdSetPath.Image = CType(resources.GetObject("cmdSetPath.Image"), System.Drawing.Image)
        Me.cmdSetPath.Location = New System.Drawing.Point(189, 2)
        Me.cmdSetPath.Name = "cmdSetPath"
        Me.cmdSetPath.Size = New System.Drawing.Size(16, 16)
        Me.cmdSetPath.TabIndex = 2
        Me.cmdSetPath.TabStop = False
        '
        'cmdSetName
        '
        Me.cmdSetName.Image = CType(resources.GetObject("cmdSetName.Image"), System.Drawing.Image)
        Me.cmdSetName.Location = New System.Drawing.Point(3, 2)
        Me.cmdSetName.Name = "cmdSetName"
        Me.cmdSetName.Size = New System.Drawing.Size(16, 16)
        Me.cmdSetName.TabIndex = 0
        Me.cmdSetName.TabStop = False
        '
        'cmdEdit
        '
        Me.cmdEdit.Image = CType(resources.GetObject("cmdEdit.Image"), System.Drawing.Image)
        Me.cmdEdit.Location = New System.Drawing.Point(206, 2)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(16, 16)
        Me.cmdEdit.TabIndex = 5
        Me.cmdEdit.TabStop = False
        '
        'txtEdit
        '
        Me.txtEdit.Location = New System.Drawing.Point(225, 0)
        Me.txtEdit.Name = "txtEdit"
        Me.txtEdit.Size = New System.Drawing.Size(381, 20)
        Me.txtEdit.TabIndex = 6
        Me.txtEdit.Visible = False
        '
        'DirectoryBar
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblDirectoryName)
        Me.Controls.Add(Me.txtEdit)
        Me.Controls.Add(Me.cmdEdit)
        Me.Controls.Add(Me.cmdSelected)
        Me.Controls.Add(Me.cmdSetPath)
        Me.Controls.Add(Me.lblPath)
        Me.Controls.Add(Me.cmdSetName)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(1)
        Me.Name = "DirectoryBar"
        Me.Size = New System.Drawing.Size(631, 20)
        CType(Me.cmdSelected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdSetPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdSetName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSetName As System.Windows.Forms.PictureBox
    Friend WithEvents lblDirectoryName As System.Windows.Forms.Label
    Friend WithEvents cmdSetPath As System.Windows.Forms.PictureBox
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents cmdSelected As System.Windows.Forms.PictureBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cmdEdit As System.Windows.Forms.PictureBox
    Friend WithEvents txtEdit As System.Windows.Forms.TextBox

End Class
