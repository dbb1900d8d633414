' Stand-in for ZenvaVex.CustomControl.cctTextBox: a TextBox with the properties that
' ExplorerManager sets. Only the NUMBER mode acts; the other properties are kept for modes that
' ExplorerManager does not use.
Namespace CustomControl

    Public Class cctTextBox
        Inherits System.Windows.Forms.TextBox

        Public Enum genm_StyleMode
            NUMBER
        End Enum

        Public Property StyleMode As genm_StyleMode = genm_StyleMode.NUMBER
        Public Property BlackList As String = ""
        Public Property WhiteList As String = ""
        Public Property FormatString As String = ""
        Public Property clrError As System.Drawing.Color = System.Drawing.Color.Pink
        Public Property clrGotFocus As System.Drawing.Color = System.Drawing.Color.Yellow
        Public Property MinDate As Date
        Public Property MaxDate As Date
        Public Property MinTime As Date
        Public Property MaxTime As Date
        Public Property MinValue As Decimal
        Public Property MaxValue As Decimal
        Public Property MaxFigure As Integer

        Public Property Value As String
            Get
                Return Me.Text
            End Get
            Set(ByVal strValue As String)
                Me.Text = strValue
            End Set
        End Property

        Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
            If StyleMode = genm_StyleMode.NUMBER AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            Me.BackColor = clrGotFocus
            MyBase.OnGotFocus(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            Me.BackColor = If(mfnc_blnValid(), System.Drawing.SystemColors.Window, clrError)
            MyBase.OnLeave(e)
        End Sub

        ''' <summary>A whole number of at most MaxFigure digits between MinValue and MaxValue.</summary>
        Private Function mfnc_blnValid() As Boolean
            Dim decValue As Decimal
            Dim strText As String = Me.Text.Trim()
            If strText.Length = 0 OrElse strText.Length > MaxFigure Then Return False
            For Each chrDigit As Char In strText
                If Not Char.IsDigit(chrDigit) Then Return False
            Next
            Return Decimal.TryParse(strText, decValue) AndAlso decValue >= MinValue AndAlso decValue <= MaxValue
        End Function

    End Class

End Namespace
