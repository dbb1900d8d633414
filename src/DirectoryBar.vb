' Shows one folder entry as a bar with a display name, a path and a theme, and lets the user
' rename it, pick, type or drop a path, open the folder in Explorer, and toggle a selected state.
' Each committed edit is written into m_objDirectoryData and its label, then sets f_blnEdit. The
' owner loads and reads that record through the DirectoryData property, which redraws the labels
' and images through msub_setDirectoryData. m_blnSelected drives the pink or default background
' through msub_setSelectedFlag, and while it is set the rename, path dialog and open actions do
' nothing.
Imports edtIniD.clsHandleIniD
Public Class DirectoryBar

    ''' <summary>当行の選択状態フラグ</summary>
    Dim m_blnSelected As Boolean = False
    ''' <summary>背景色保持変数</summary>
    Dim m_objBackColor As Color = SystemColors.Control
    ''' <summary>選択状態が変更された場合のイベント</summary>
    Friend Event SelectedChanged()
    ''' <summary>フォルダ情報</summary>
    Dim m_objDirectoryData As DirectoryDataType

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Friend Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.BackColor = m_objBackColor

        ' These placeholder texts are shown until real data is assigned. The open handler compares
        ' the path label against "パス" so that an unset bar never launches Explorer.
        m_objDirectoryData.strPathName = "フォルダー名称"
        m_objDirectoryData.strPath = "パス"
        ' Gray selects the Images/Gray folder, so the constructor always loads button images and
        ' needs that folder to exist beside the executable.
        m_objDirectoryData.strThemeColor = "Gray"

        Call msub_setDirectoryData()

    End Sub

    ''' <summary>
    ''' ダブルクリック時にエクスプローラー画面を表示
    ''' </summary>
    ''' <param name="sender">イベントが発生したオブジェクト</param>
    ''' <param name="e">引数</param>
    ''' <remarks></remarks>
    Private Sub DirectoryBar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click, lblDirectoryName.DoubleClick, lblPath.DoubleClick
        ' A selected bar ignores open requests. The rename and path dialog handlers use the same
        ' guard.
        If Not m_blnSelected Then

            Dim strTarget As String            ' 起動ファイル名
            'エクスプローラー画面表示指定
            If lblPath.Text <> "パス" Then
                ' The path is wrapped in double quotes so that a path with spaces stays one
                ' argument. For example, C:\My Docs becomes Explorer "C:\My Docs".
                strTarget = "Explorer " & """" & lblPath.Text & """"
                Call Shell(strTarget, AppWinStyle.NormalFocus)
            End If
        End If
    End Sub

    ''' <summary>
    ''' 名称設定ボタンクリック
    ''' </summary>
    ''' <param name="sender">イベントが発生したオブジェクト</param>
    ''' <param name="e">引数</param>
    ''' <remarks></remarks>
    Private Sub cmdSetName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSetName.Click
        If Not m_blnSelected Then
            '名称入力ボックスの表示
            Dim strPathName As String = InputBox("フォルダーにわかりやすい名称を入力してください", "フォルダー名称", lblDirectoryName.Text)
            '入力されたデータが空白ならメッセージを表示
            If strPathName.Trim.Length = 0 OrElse strPathName.Contains(",") Then
                ' Cancel also returns an empty string, so it stops here too and the label keeps
                ' its old text. A comma would end the name early in the saved row line.
                MsgBox("正しい名称を入力して下さい", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "フォルダー名称")
                Exit Sub
            End If

            ' The untrimmed input is stored while the label shows the trimmed text. Input " Docs "
            ' is kept with its spaces, and a later DirectoryData assignment would display them.
            m_objDirectoryData.strPathName = strPathName
            lblDirectoryName.Text = m_objDirectoryData.strPathName.Trim
            f_blnEdit = True
        End If
    End Sub

    ''' <summary>
    ''' パス設定ボタンクリック
    ''' </summary>
    ''' <param name="sender">イベントが発生したオブジェクト</param>
    ''' <param name="e">引数</param>
    ''' <remarks></remarks>
    Private Sub cmdSetPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSetPath.Click
        If Not m_blnSelected Then
            ' Dir returns an empty string when the label path is not an existing directory. Any
            ' exception it raises is swallowed, so the dialog simply opens at its previous
            ' location.
            Dim strChkDir As String = ""
            Try
                'パス名が入っているかチェック
                strChkDir = Dir(lblPath.Text, FileAttribute.Directory)
                'パス名が入っている場合、入っているパスをFolderBrowserDialogにセット
                If strChkDir.Trim.Length > 0 Then
                    ' The dialog starts at the current path only when that directory exists.
                    FolderBrowserDialog1.SelectedPath = lblPath.Text
                End If
            Catch ex As Exception

            End Try
            'フォルダー選択ダイアログの表示
            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                'パス名称を取得
                m_objDirectoryData.strPath = FolderBrowserDialog1.SelectedPath.Trim
                'ラベルにパスを表示
                lblPath.Text = m_objDirectoryData.strPath
                ' Paths from the dialog are trimmed. Typed paths from txtEdit are stored as typed.
                f_blnEdit = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' タブ選択処理
    ''' </summary>
    ''' <param name="sender">イベントが発生したオブジェクト</param>
    ''' <param name="e">引数</param>
    ''' <remarks></remarks>
    Private Sub cmdSelected_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelected.Click

        If m_blnSelected Then
            'フラグの逆転
            m_blnSelected = False
        Else
            'フラグの逆転
            m_blnSelected = True
        End If

        ' The flag is changed and the colour applied before the event is raised, so listeners
        ' reading Selected see the new state.
        Call msub_setSelectedFlag()

        RaiseEvent SelectedChanged()
    End Sub
    ''' <summary>
    ''' 選択状態フラグ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Property Selected() As Boolean
        Get
            Return m_blnSelected
        End Get
        Set(ByVal Value As Boolean)

            m_blnSelected = Value
            ' Setting Selected from code recolours the bar but does not raise SelectedChanged.
            ' Only the flag button click raises it.
            msub_setSelectedFlag()

        End Set
    End Property

    ''' <summary>
    ''' フォルダー情報プロパティ
    ''' </summary>
    ''' <value>DirectoryDataType 構造体</value>
    ''' <returns>DirectoryDataType 構造体</returns>
    ''' <remarks></remarks>
    Friend Property DirectoryData() As DirectoryDataType
        Get
            Return m_objDirectoryData
        End Get
        Set(ByVal Value As DirectoryDataType)

            m_objDirectoryData = Value

            ' Assigning a whole record refreshes both labels and, if the theme is not blank, all
            ' four button images. It does not set f_blnEdit.
            Call msub_setDirectoryData()

        End Set
    End Property

    ''' <summary>
    ''' 色設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub msub_setSelectedFlag()
        ' m_objBackColor keeps the resting colour, so the MouseUp handler can restore it after the
        ' grey press feedback.
        If m_blnSelected Then
            'クリックした場合
            m_objBackColor = Color.LightPink
        Else
            'クリックされていない場合
            m_objBackColor = SystemColors.Control
        End If

        Me.BackColor = m_objBackColor


    End Sub
    Private Sub DirectoryBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, lblDirectoryName.MouseDown, lblPath.MouseDown
        If Not m_blnSelected Then
            ' This grey is temporary press feedback. A selected bar keeps its pink colour because
            ' it skips this step.
            Me.BackColor = Color.LightGray
        End If
    End Sub

    Private Sub DirectoryBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, lblDirectoryName.MouseUp, lblPath.MouseUp
        If Not m_blnSelected Then
            ' This restores the resting colour saved by msub_setSelectedFlag, not a fixed colour.
            Me.BackColor = m_objBackColor
        End If
    End Sub

    ''' <summary>
    ''' デフォルト名称、パスの設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub msub_setDirectoryData()

        lblDirectoryName.Text = m_objDirectoryData.strPathName
        lblPath.Text = m_objDirectoryData.strPath

        Dim strGetPath As String        ' EXEファイル格納パス
        ' A missing or blank theme leaves the current button images unchanged. Otherwise each
        ' image is read from Images/<theme>/ under the executable's folder, and a missing file
        ' makes the Bitmap constructor throw.
        If Not m_objDirectoryData.strThemeColor Is Nothing AndAlso m_objDirectoryData.strThemeColor.Trim.Length > 0 Then
            'EXEファイルの格納フォルダの取得
            strGetPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)

            cmdSetName.Image = New Bitmap(strGetPath & "/Images/" & m_objDirectoryData.strThemeColor & "/Bubble 3.png")
            cmdSetPath.Image = New Bitmap(strGetPath & "/Images/" & m_objDirectoryData.strThemeColor & "/Folder2.png")
            cmdSelected.Image = New Bitmap(strGetPath & "/Images/" & m_objDirectoryData.strThemeColor & "/Flag.png")
            cmdEdit.Image = New Bitmap(strGetPath & "/Images/" & m_objDirectoryData.strThemeColor & "/Write.png")
        End If
    End Sub

    ''' <summary>
    ''' テーマチェンジイベント
    ''' </summary>
    ''' <param name="strThemeColor"></param>
    ''' <remarks>テーマ色の変更があった場合 画像データを再表示する</remarks>
    Friend Sub ChangeColor(ByVal strThemeColor As String)

        'パラメータの値が空白以外の場合
        If strThemeColor.Trim.Length > 0 Then

            '変更されたテーマ情報をセット
            m_objDirectoryData.strThemeColor = strThemeColor

            'テーマに合致した画像をセット
            Dim strGetPath As String        ' EXEファイル格納パス

            'EXEファイルの格納フォルダの取得
            strGetPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)

            ' The same four file names are used as in msub_setDirectoryData. Unlike that method,
            ' this path stores the new theme and marks the data as edited.
            cmdSetName.Image = New Bitmap(strGetPath & "/Images/" & strThemeColor & "/Bubble 3.png")
            cmdSetPath.Image = New Bitmap(strGetPath & "/Images/" & strThemeColor & "/Folder2.png")
            cmdSelected.Image = New Bitmap(strGetPath & "/Images/" & strThemeColor & "/Flag.png")
            cmdEdit.Image = New Bitmap(strGetPath & "/Images/" & strThemeColor & "/Write.png")

            'データを更新したフラグをON
            f_blnEdit = True

        End If

    End Sub

    ''' <summary>
    ''' Drag操作中にマウスポインタが移動したときに発生するイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e">引数</param>
    ''' <remarks></remarks>
    Private Sub DirectoryBar_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter, lblDirectoryName.DragEnter, lblPath.DragEnter

        ' Only file-system drops get the Copy effect. With None the DragDrop event is not raised,
        ' so the drop handler can assume a FileDrop string array.
        If e.Data.GetDataPresent(System.Windows.Forms.DataFormats.FileDrop) Then
            'ファイルがドラッグされている場合は、ドラッグ中のアイコンを変更する
            e.Effect = System.Windows.Forms.DragDropEffects.Copy
        Else
            'ファイル以外は受け付けない
            e.Effect = System.Windows.Forms.DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Drag操作中にドロップされたときに発生するイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e">引数</param>
    ''' <remarks></remarks>
    Private Sub DirectoryBar_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop, lblDirectoryName.DragDrop, lblPath.DragDrop

        'ドロップされたすべてのファイル名を取得
        Dim fileName As String() _
            = CType(e.Data.GetData(System.Windows.Forms.DataFormats.FileDrop, False), String())

        'パス情報を更新
        m_objDirectoryData.strPath = fileName(0)

        'ラベルにパスを表示
        Me.lblPath.Text = fileName(0)

        'データを更新したフラグをON
        f_blnEdit = True

    End Sub

    ''' <summary>
    ''' パス変更テキストボックスのキーダウンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e">引数</param>
    ''' <remarks></remarks>
    Private Sub txtEdit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEdit.KeyDown

        ' Only Enter commits the path. Every other key falls through to normal typing in the text
        ' box.
        Select Case e.KeyCode
            'エンターキーのみ処理を行う
            Case Keys.Enter

                'パスをセット
                lblPath.Text = txtEdit.Text
                ' The text is stored exactly as typed, including blanks and surrounding spaces.
                m_objDirectoryData.strPath = txtEdit.Text

                ' 変更を許可するコントロールを非表示に設定
                txtEdit.Visible = False

                'データを更新したフラグをON
                f_blnEdit = True

                Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' パス変更ボタンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e">引数</param>
    ''' <remarks></remarks>
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click

        ' The edit button works as a two-step toggle. The first click copies the label into the
        ' visible text box, and the second commits the same way Enter does.
        If Me.txtEdit.Visible Then

            '一度クリックしている場合入力値を確定後非表示モードに
            'パスをセット
            lblPath.Text = txtEdit.Text
            m_objDirectoryData.strPath = txtEdit.Text

            ' 変更を許可するコントロールを非表示に設定
            txtEdit.Visible = False

            'データを更新したフラグをON
            f_blnEdit = True

        Else
            ' The text box starts from the current label, so committing without changes keeps the
            ' path but still sets f_blnEdit.
            txtEdit.Text = lblPath.Text

            ' 変更を許可するコントロールを表示
            txtEdit.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' リサイズイベント(テキストボックス幅変更)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e">引数</param>
    ''' <remarks></remarks>
    Private Sub DirectoryBar_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' 250 pixels are left for the other controls. For example, a bar 600 wide gives the text
        ' box a width of 350.
        txtEdit.Width = Me.Width - 250
    End Sub
End Class
