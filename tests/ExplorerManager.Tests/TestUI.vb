Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's own forms as a user does: raises the events that a click, key or drop
''' raises, and answers the modal dialogs (MsgBox, InputBox, folder dialog, group settings).
''' </summary>
Friend Module TestUI

    Friend ReadOnly IniFile As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(ExplorerManager.Form1).Assembly.Location), "ExplorerManager.ini")

    ''' <summary>Writes the INI file beside the program and opens the main window on it.</summary>
    Friend Function Open(ParamArray aryIniLines() As String) As ExplorerManager.Form1
        IO.File.WriteAllLines(IniFile, aryIniLines)
        Dim objForm As New ExplorerManager.Form1
        objForm.Show()
        Return objForm
    End Function

    Friend Function Find(Of T As Control)(objParent As Control, strName As String) As T
        Return CType(objParent.Controls.Find(strName, True)(0), T)
    End Function

    Friend Function TextOf(objParent As Control, strName As String) As String
        Return Find(Of Control)(objParent, strName).Text
    End Function

    ''' <summary>The groups of the main window, or the rows of a group.</summary>
    Friend Function Items(objParent As Control) As Control()
        Return Find(Of FlowLayoutPanel)(objParent, "FlowLayoutPanel1").Controls.Cast(Of Control)().ToArray()
    End Function

    ''' <summary>Raises an event through the control's protected On... method, as the user's action does.</summary>
    Friend Sub Raise(objControl As Control, strEvent As String, Optional e As EventArgs = Nothing)
        objControl.GetType().GetMethod("On" & strEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(objControl, New Object() {If(e, EventArgs.Empty)})
    End Sub

    Friend Sub Click(objParent As Control, strName As String)
        Raise(Find(Of Control)(objParent, strName), "Click")
    End Sub

    ''' <summary>The colour of an icon, which follows the theme.</summary>
    Friend Function IconColor(objParent As Control, strName As String) As Integer
        Return CType(Find(Of PictureBox)(objParent, strName).Image, Bitmap).GetPixel(8, 8).ToArgb()
    End Function

    ''' <summary>
    ''' Runs objAction, handing each modal dialog that opens meanwhile to the next answer; a dialog
    ''' past the answers is closed. Returns the captions of the dialogs that opened.
    ''' </summary>
    Friend Function Answering(objAction As Action, ParamArray aryAnswers() As Action(Of Form)) As String()
        Dim lstSeen As New List(Of Form)
        Dim objTimer As New Timer With {.Interval = 50}
        AddHandler objTimer.Tick,
            Sub()
                Dim objDialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso Not lstSeen.Contains(f))
                If objDialog Is Nothing Then Return
                lstSeen.Add(objDialog)
                Dim objAnswer As Action(Of Form) = If(lstSeen.Count <= aryAnswers.Length, aryAnswers(lstSeen.Count - 1), Sub(f) f.Close())
                ' Answered from the dialog's own message loop, so that a dialog opened by the answer is answered too.
                objDialog.BeginInvoke(objAnswer, objDialog)
            End Sub
        objTimer.Start()
        Try
            objAction()
        Finally
            objTimer.Dispose()
        End Try
        Return lstSeen.ConvertAll(Function(f) f.Text).ToArray()
    End Function

    ''' <summary>An answer that types into the dialog's boxes, in order, and presses a button.</summary>
    Friend Function Press(strButton As String, ParamArray aryTexts() As String) As Action(Of Form)
        Return Sub(objDialog)
                   Dim aryBoxes() As TextBox = objDialog.Controls.OfType(Of TextBox)().OrderBy(Function(b) b.TabIndex).ToArray()
                   For intBox As Integer = 0 To aryTexts.Length - 1
                       aryBoxes(intBox).Focus()
                       aryBoxes(intBox).Text = aryTexts(intBox)
                   Next
                   ' As with a mouse click, the button is not pressed when a box refuses to give up the focus.
                   Dim objButton As Button = objDialog.Controls.OfType(Of Button)().First(Function(b) b.Text = strButton)
                   If objButton.Focus() Then objButton.PerformClick()
               End Sub
    End Function

End Module
