' Stand-in for ZenvaVex.edtIniD: a managed INI file reader and writer with the members that
' ExplorerManager calls. Text is kept as UTF-8.
Public Class edtIniD

    Private ReadOnly m_strFileName As String

    Public Sub New(ByVal strFileName As String)
        m_strFileName = strFileName
    End Sub

    ''' <summary>The value after "key=" in [section], else the default (also when the file is missing).</summary>
    Public Function gfnc_strGetIni(ByVal strSection As String, ByVal strKey As String, ByVal strDefault As String) As String
        If Not IO.File.Exists(m_strFileName) Then Return strDefault
        Dim aryLines() As String = IO.File.ReadAllLines(m_strFileName)
        Dim intLine As Integer = mfnc_intFindKey(aryLines, strSection, strKey)
        If intLine < 0 Then Return strDefault
        Return aryLines(intLine).Substring(aryLines(intLine).IndexOf("="c) + 1).Trim()
    End Function

    ''' <summary>Replaces the key's value or adds the key (and its section); False when the file cannot be written.</summary>
    Public Function gfnc_blnPutIni(ByVal strSection As String, ByVal strKey As String, ByVal strValue As String) As Boolean
        Try
            Dim lstLines As New List(Of String)
            If IO.File.Exists(m_strFileName) Then lstLines.AddRange(IO.File.ReadAllLines(m_strFileName))
            Dim strEntry As String = strKey & "=" & strValue
            Dim intLine As Integer = mfnc_intFindKey(lstLines, strSection, strKey)
            If intLine >= 0 Then
                lstLines(intLine) = strEntry
            Else
                Dim intSection As Integer = mfnc_intFindSection(lstLines, strSection)
                If intSection < 0 Then
                    lstLines.Add("[" & strSection & "]")
                    lstLines.Add(strEntry)
                Else
                    ' The key goes after the last line of its section.
                    Dim intEnd As Integer = intSection + 1
                    Do While intEnd < lstLines.Count AndAlso Not lstLines(intEnd).Trim().StartsWith("[")
                        intEnd += 1
                    Loop
                    lstLines.Insert(intEnd, strEntry)
                End If
            End If
            IO.File.WriteAllLines(m_strFileName, lstLines)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function mfnc_intFindSection(ByVal lstLines As IList(Of String), ByVal strSection As String) As Integer
        For intLine As Integer = 0 To lstLines.Count - 1
            If String.Equals(lstLines(intLine).Trim(), "[" & strSection & "]", StringComparison.OrdinalIgnoreCase) Then Return intLine
        Next
        Return -1
    End Function

    Private Function mfnc_intFindKey(ByVal lstLines As IList(Of String), ByVal strSection As String, ByVal strKey As String) As Integer
        Dim intSection As Integer = mfnc_intFindSection(lstLines, strSection)
        If intSection < 0 Then Return -1
        For intLine As Integer = intSection + 1 To lstLines.Count - 1
            Dim strLine As String = lstLines(intLine).Trim()
            If strLine.StartsWith("[") Then Exit For
            Dim intEqual As Integer = strLine.IndexOf("="c)
            If intEqual > 0 AndAlso String.Equals(strLine.Substring(0, intEqual).Trim(), strKey, StringComparison.OrdinalIgnoreCase) Then Return intLine
        Next
        Return -1
    End Function

End Class
