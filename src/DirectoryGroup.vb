' A user control that shows one named group of directory bars in a flow panel under a header of
' buttons for renaming, adding, deleting, settings and flagging. Assigning GroupData creates the
' bars, icons and open state from a stored structure. Reading GroupData builds a new structure
' from the label and the current bars. The height follows the bar count, clamped between the
' group's minimum and maximum lines, and is applied whenever mfnc_intControlCount counts all
' entries. The background turns pink when the group or any of its bars is selected, and edits set
' the shared f_blnEdit flag.
Option Strict On
Option Explicit On


Public Class DirectoryGroup

    ''' <summary>
    ''' Raised only by the flag button, not by the Selected setter or by a bar's own selection
    ''' change.
    ''' </summary>
    Friend Event SelectedChanged()
    Private m_blnSelected As Boolean = False
    Private m_objBackColor As Color = SystemColors.ActiveBorder
    Private m_objGroupData As f_basCommon.GroupDataType   'グループデータ
    ''' <summary>
    ''' Header height in pixels; each visible line below it adds 22 pixels.
    ''' </summary>
    Private Const mcst_intBaseHeight As Integer = 28
    ''' <summary>
    ''' False shows the header only; it is toggled by double-click and read back as intOpen when the
    ''' data is saved.
    ''' </summary>
    Friend f_blnOpen As Boolean = False

    Friend Sub New()

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        'グループの初期値を設定する
        m_objGroupData.strGroupName = ""
        m_objGroupData.intMinLine = 0
        m_objGroupData.intMaxLine = 5
        m_objGroupData.strThemeColor = "Gray"
        m_objGroupData.intOpen = 1
        ' The group starts header-only. intOpen takes effect only when GroupData is assigned, and
        ' until then f_blnOpen stays False.
        Me.Height = mcst_intBaseHeight
    End Sub


    'グループ名称の設定
    Private Sub cmdSetGroupName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetGroupName.Click
        ' Renaming is blocked while the group itself is flagged.
        If m_blnSelected = True Then Exit Sub

        Dim strGroupName As String = InputBox("グループ名称を入力してください", "グループ名称", lblGroupName.Text)

        ' InputBox returns an empty string on Cancel, so cancelling shows the same warning as a
        ' blank name. A comma would split the saved group line, so it is refused too.
        If strGroupName.Trim.Length = 0 OrElse strGroupName.Contains(",") Then
            MsgBox("正しい名称を入力して下さい", MsgBoxStyle.Exclamation, "フォルダー名称")
            Exit Sub
        End If
        lblGroupName.Text = strGroupName.Trim
        m_objGroupData.strGroupName = lblGroupName.Text
        ' Module-wide flag from f_basCommon that marks unsaved changes.
        f_blnEdit = True

    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            Dim objDirectory As New DirectoryBar
            ' A new bar takes the group's current theme, and its handler lets its selection
            ' recolour the group.
            objDirectory.ChangeColor(m_objGroupData.strThemeColor)
            FlowLayoutPanel1.Controls.Add(objDirectory)
            AddHandler objDirectory.SelectedChanged, AddressOf ControlCheckedChanged
            lblControlCounter.Text = mfnc_intControlCount().ToString

        Catch excError As Exception
        End Try
    End Sub

    'コントロールのチェックが変更された場合の処理
    Private Sub ControlCheckedChanged()
        Call msub_setSelectedFlag()
    End Sub

    'ディレクトリの削除処理
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            If FlowLayoutPanel1.Controls.Count > 0 Then
                Dim objDirectory As DirectoryBar = Nothing
                ' Walking backwards means removing an item never shifts the indexes still to be
                ' visited.
                For i As Integer = FlowLayoutPanel1.Controls.Count - 1 To 0 Step -1

                    ' Every child of the panel is assumed to be a DirectoryBar; any other control
                    ' throws and shows the error box.
                    objDirectory = DirectCast(FlowLayoutPanel1.Controls.Item(i), DirectoryBar)
                    If objDirectory.Selected Then
                        FlowLayoutPanel1.Controls.Remove(objDirectory)
                        f_blnEdit = True
                    End If
                Next
            End If
        Catch excError As Exception
            MsgBox("Error")
        End Try
        ' Refreshing the counter applies the height for the smaller count, and the background is
        ' re-evaluated because the removed bars may have been the selected ones.
        lblControlCounter.Text = mfnc_intControlCount().ToString
        Call msub_setSelectedFlag()
    End Sub

    'Dir数返却処理()
    Private Function mfnc_intControlCount(Optional ByVal blnSelected As Boolean = False) As Integer
        ' A count of all entries also resizes the group, so the counter refresh after adding,
        ' deleting, toggling or changing settings is what applies the new height. A count of the
        ' selected entries leaves the height alone.
        Dim intCnt As Integer = 0
        Try
            If FlowLayoutPanel1.Controls.Count > 0 Then
                Dim objDirectory As DirectoryBar = Nothing
                For intCnt1 As Integer = 0 To FlowLayoutPanel1.Controls.Count - 1
                    objDirectory = DirectCast(FlowLayoutPanel1.Controls.Item(intCnt1), DirectoryBar)
                    If blnSelected = True Then
                        If objDirectory.Selected = True Then
                            intCnt += 1
                        End If
                    Else
                        intCnt += 1
                    End If
                Next
            End If
        Catch excError As Exception
        End Try
        If blnSelected Then Return intCnt
        ' Example with min 0 and max 5 while open: 7 bars give 28 + 5*22 = 138, and 3 bars give 28
        ' + 3*22 = 94. With min 2 and no bars, the height is 28 + 2*22 = 72.
        If f_blnOpen Then
            If intCnt < m_objGroupData.intMinLine Then
                Me.Height = mcst_intBaseHeight + m_objGroupData.intMinLine * 22
            ElseIf intCnt > m_objGroupData.intMaxLine Then
                Me.Height = mcst_intBaseHeight + m_objGroupData.intMaxLine * 22
            ElseIf intCnt >= m_objGroupData.intMinLine AndAlso intCnt <= m_objGroupData.intMaxLine Then
                Me.Height = mcst_intBaseHeight + intCnt * 22
            End If
        Else
                Me.Height = mcst_intBaseHeight
        End If
        Return intCnt
    End Function

    'ディレクトリ選択/解除設定処理

    Private Sub cmdSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelected.Click
        ' A flagged group is unflagged only when none of its bars is selected; otherwise it stays
        ' flagged.
        If m_blnSelected Then
            If mfnc_intControlCount(True) = 0 Then
                m_blnSelected = Not m_blnSelected
            End If
        Else
            m_blnSelected = True
        End If
        Call msub_setSelectedFlag()
        RaiseEvent SelectedChanged()
    End Sub

    Private Sub msub_setSelectedFlag()
        ' Pink when the group is flagged or at least one bar is selected; otherwise the default
        ' border colour.
        If m_blnSelected = True Then
            m_objBackColor = Color.LightPink

        ElseIf mfnc_intControlCount(True) = 0 Then
            m_objBackColor = SystemColors.ActiveBorder
        Else
            m_objBackColor = Color.LightPink
        End If
        Me.BackColor = m_objBackColor
    End Sub


    Friend Property GroupData() As f_basCommon.GroupDataType
        Set(ByVal value As f_basCommon.GroupDataType)
            m_objGroupData = value
            Call msub_setGroupData()
        End Set
        Get
            ' Returns a newly built structure rather than the stored one, so the name and entries
            ' reflect the controls as they are now.
            Return mfnc_objGroupData()
        End Get
    End Property

    'オブジェクトからデータへの変換（文字列などへ）
    Private Function mfnc_objGroupData() As f_basCommon.GroupDataType
        Dim objResult As New f_basCommon.GroupDataType
        Try
            ' The name comes from the label, which rename and msub_setGroupData keep in step.
            objResult.strGroupName = lblGroupName.Text.Trim
            'ディレクト情報を取り出す
            objResult.intMaxLine = m_objGroupData.intMaxLine
            objResult.intMinLine = m_objGroupData.intMinLine
            objResult.strThemeColor = m_objGroupData.strThemeColor
            'ディレクトリ情報を保管する
            If FlowLayoutPanel1.Controls.Count > 0 Then
                ReDim objResult.aryDirectoryData(FlowLayoutPanel1.Controls.Count - 1)
                Dim objDirectory As DirectoryBar = Nothing
            For intCnt1 As Integer = 0 To FlowLayoutPanel1.Controls.Count - 1
                objDirectory = DirectCast(FlowLayoutPanel1.Controls.Item(intCnt1), DirectoryBar)
                    objResult.aryDirectoryData(intCnt1).strPathName = objDirectory.DirectoryData.strPathName
                    objResult.aryDirectoryData(intCnt1).strPath = objDirectory.DirectoryData.strPath
                    ' Each entry is saved with the group's theme, not a colour of its own.
                    objResult.aryDirectoryData(intCnt1).strThemeColor = m_objGroupData.strThemeColor

            Next
            End If
            ' The saved open state is the current f_blnOpen, not the intOpen value last assigned.
            If f_blnOpen = True Then
                objResult.intOpen = 1
            Else
                objResult.intOpen = 0
            End If
        Catch exc As Exception
        End Try
        Return objResult
    End Function

    'データをコントロールに設定する。
    Private Sub msub_setGroupData()
        lblGroupName.Text = m_objGroupData.strGroupName.Trim
        ' Icons are loaded from Images/<theme>/ in the executable's folder, so every theme name
        ' needs that folder and all five files.
        cmdSetGroupName.Image = New Bitmap(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "/Images/" & m_objGroupData.strThemeColor & "/Bubble 3.png")
        cmdAdd.Image = New Bitmap(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "/Images/" & m_objGroupData.strThemeColor & "/Plus.png")
        cmdDelete.Image = New Bitmap(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "/Images/" & m_objGroupData.strThemeColor & "/Minus.png")
        cmdSetting.Image = New Bitmap(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "/Images/" & m_objGroupData.strThemeColor & "/Gear.png")
        cmdSelected.Image = New Bitmap(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "/Images/" & m_objGroupData.strThemeColor & "/Flag.png")
        If m_objGroupData.intOpen = 1 Then
            f_blnOpen = True
        Else
            f_blnOpen = False
        End If
        ' Bars are appended to any that are already in the panel.
        If Not m_objGroupData.aryDirectoryData Is Nothing Then
            If m_objGroupData.aryDirectoryData.Length > 0 Then
                For intCnt1 As Integer = 0 To m_objGroupData.aryDirectoryData.Length - 1
                    '項目のData設定
                    Dim objDirectoryBar As New DirectoryBar
                    ' The bar is placed in the panel before its data is assigned.
                    FlowLayoutPanel1.Controls.Add(objDirectoryBar)
                    objDirectoryBar.DirectoryData = m_objGroupData.aryDirectoryData(intCnt1)
                    AddHandler objDirectoryBar.SelectedChanged, AddressOf ControlCheckedChanged
                Next
                ' The height is recalculated only when at least one entry was loaded; with none,
                ' it keeps its current value.
                lblControlCounter.Text = mfnc_intControlCount().ToString
            End If

        End If
        
    End Sub

    Private Sub cmdSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetting.Click

        Using objForm As New frmGroupSetting
            ' GroupData is a structure, so the dialog receives a copy, and Cancel leaves this
            ' group unchanged.
            objForm.GroupData = m_objGroupData
            If objForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_objGroupData = objForm.GroupData
                ' Recounting right after taking the new data applies the new minimum and maximum
                ' lines to the height.
                lblControlCounter.Text = mfnc_intControlCount().ToString
                '画像を書き換える
                cmdSetGroupName.Image = New Bitmap(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "/Images/" & m_objGroupData.strThemeColor & "/Bubble 3.png")
                cmdAdd.Image = New Bitmap(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "/Images/" & m_objGroupData.strThemeColor & "/Plus.png")
                cmdDelete.Image = New Bitmap(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "/Images/" & m_objGroupData.strThemeColor & "/Minus.png")
                cmdSetting.Image = New Bitmap(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "/Images/" & m_objGroupData.strThemeColor & "/Gear.png")
                cmdSelected.Image = New Bitmap(System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "/Images/" & m_objGroupData.strThemeColor & "/Flag.png")
                'ディレクトリのテーマカラーを変更する
                If FlowLayoutPanel1.Controls.Count > 0 Then
                    Dim objDirectory As DirectoryBar = Nothing
                    ' Every existing bar is recoloured to the new theme.
                    For intCnt1 As Integer = 0 To FlowLayoutPanel1.Controls.Count - 1
                        objDirectory = DirectCast(FlowLayoutPanel1.Controls.Item(intCnt1), DirectoryBar)
                        objDirectory.ChangeColor(m_objGroupData.strThemeColor)
                    Next
                End If
            End If
        End Using
    End Sub

    Private Sub DirectoryGroup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick
        ' The count refresh applies the height: 28 when collapsed, or the clamped line height when
        ' open.
        f_blnOpen = Not f_blnOpen
        lblControlCounter.Text = mfnc_intControlCount().ToString
    End Sub

    Private Sub DirectoryGroup_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        For Each objDirectoryBar As DirectoryBar In FlowLayoutPanel1.Controls
            ' Bars 24 pixels wide or narrower are left as they are; the others fill the group's
            ' width less a 24-pixel margin.
            If objDirectoryBar.Width > 24 Then
                objDirectoryBar.Width = Me.Width - 24
            End If
        Next
    End Sub
    
    Friend Property Selected() As Boolean
        Get
            Return m_blnSelected
        End Get
        Set(ByVal value As Boolean)
            ' Updates the background only; SelectedChanged is not raised here.
            m_blnSelected = value
            Call msub_setSelectedFlag()
        End Set
    End Property


    
End Class
