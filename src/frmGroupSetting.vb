''' <summary>
''' Lets the user edit one group's settings. Assigning GroupData stores the group in the field and
''' fills the controls with its name, line limits and theme colour; reading GroupData returns that
''' field. Each line box writes its number into the field when it validates. The Entry button adds
''' the colour of the checked option and closes with OK, while Cancel closes without setting the
''' colour, though line values that have already validated stay in the field.
''' </summary>
Public Class frmGroupSetting

    Private m_objGroupData As f_basCommon.GroupDataType

    Friend Sub New()
        InitializeComponent()
    End Sub

    Friend Property GroupData() As f_basCommon.GroupDataType
        Get
            GroupData = m_objGroupData
        End Get
        Set(ByVal Value As f_basCommon.GroupDataType)
            m_objGroupData = Value
            ' The controls are refilled on every assignment, so GroupData must be set before the
            ' form is shown.
            Call msub_setGroupData()
        End Set
    End Property

    Private Sub msub_setGroupData()
        lblGroupName.Text = m_objGroupData.strGroupName
        txtMaxLine.Value = m_objGroupData.intMaxLine.ToString()
        txtMinLine.Value = m_objGroupData.intMinLine.ToString()

        ' A colour outside this list checks no option, leaving the buttons as they were.
        Select Case m_objGroupData.strThemeColor
            Case "Red"
                optRed.Checked = True
            Case "Blue"
                optBlue.Checked = True
            Case "Green"
                optGreen.Checked = True
            Case "Purple"
                optPurple.Checked = True
            Case "Gold"
                optGold.Checked = True
            Case "Gray"
                optGray.Checked = True
            Case "Cyan"
                optCyan.Checked = True
        End Select

    End Sub

    Private Sub cmdEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEntry.Click
        ' The check is strict: a minimum of 5 and a maximum of 10 passes, but 10 and 10 is
        ' rejected and the form stays open.
        If CInt(txtMinLine.Text) < CInt(txtMaxLine.Text) Then

            ' The first checked option wins; if none is checked, the stored colour is kept.
            Select Case True
                Case optRed.Checked
                    m_objGroupData.strThemeColor = "Red"
                Case optBlue.Checked
                    m_objGroupData.strThemeColor = "Blue"
                Case optGreen.Checked
                    m_objGroupData.strThemeColor = "Green"
                Case optPurple.Checked
                    m_objGroupData.strThemeColor = "Purple"
                Case optGold.Checked
                    m_objGroupData.strThemeColor = "Gold"
                Case optGray.Checked
                    m_objGroupData.strThemeColor = "Gray"
                Case optCyan.Checked
                    m_objGroupData.strThemeColor = "Cyan"
            End Select
            ' Only a confirmed entry sets f_blnEdit; Cancel never does.
            f_blnEdit = True

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MsgBox("行数指定の大小関係が不正です。", MsgBoxStyle.Exclamation, "入力値エラー")
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub txtMaxLine_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMaxLine.Validating
        If IsNumeric(txtMaxLine.Text) Then
            m_objGroupData.intMaxLine = CInt(txtMaxLine.Text)
        Else
            MsgBox("最大行数の指定が不正です。", MsgBoxStyle.Exclamation, "入力値エラー")
            ' Cancelling keeps focus in the box, so the field keeps its last valid number.
            e.Cancel = True
        End If
    End Sub

    Private Sub txtMinLine_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMinLine.Validating
        If IsNumeric(txtMinLine.Text) Then
            m_objGroupData.intMinLine = CInt(txtMinLine.Text)
        Else
            MsgBox("最少行数の指定が不正です。", MsgBoxStyle.Exclamation, "入力値エラー")
            e.Cancel = True
        End If
    End Sub
End Class
