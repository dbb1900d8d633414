Public Class Form1Tests

    <Fact>
    Public Sub AddGroupShowsCounterOne()
        Using objForm As New ExplorerManager.Form1
            objForm.Show()
            Dim objAdd As Control = objForm.Controls.Find("cmdAdd", True)(0)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(objAdd, New Object() {EventArgs.Empty})
            Assert.Equal("1", objForm.Controls.Find("lblControlCounter", False)(0).Text)
        End Using
    End Sub

End Class
