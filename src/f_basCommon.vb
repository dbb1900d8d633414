' Holds state shared by the whole program: the INI file path beside the executable, the object
' opened on it, the unsaved-changes flag, and the structures for a directory entry and a group of
' entries.
Option Strict On
Option Explicit On

Friend Module f_basCommon
    Private m_strIniFileName As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "/ExplorerManager.ini"
    Friend f_objIni As New ZenvaVex.edtIniD(m_strIniFileName)
    ''' <summary>
    ''' Set by the group controls whenever a name or entry changes.
    ''' </summary>
    Friend f_blnEdit As Boolean = False

    'Iniファイルを消す
    Friend Function ffnc_blnDeleteIniFile() As Boolean
        Dim blnResult As Boolean = False
        Try
            ' A missing file counts as deleted; the function returns False when the file cannot be
            ' deleted.
            System.IO.File.Delete(m_strIniFileName)
            blnResult = True
        Catch excError As Exception
        End Try
        Return blnResult
    End Function

    '項目情報を格納する構造体
    Friend Structure DirectoryDataType
        Dim strPathName As String
        Dim strPath As String
        Dim strThemeColor As String
    End Structure
    '項目のグループをまとめる構造体
    Friend Structure GroupDataType
        Dim strGroupName As String
        'Array Of Σ()
        Dim aryDirectoryData() As DirectoryDataType
        Dim intMaxLine As Integer
        Dim intMinLine As Integer
        Dim strThemeColor As String
        Dim intOpen As Integer
    End Structure
End Module
