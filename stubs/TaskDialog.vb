' Stand-in for the TaskDialog family of System.Windows.Forms (.NET 5 and later), which net48 and
' Mono lack: the page is shown through MessageBox.
Namespace Global.System.Windows.Forms

    Public Enum TaskDialogIcon
        None
        Information
        Warning
        [Error]
    End Enum

    Public Enum TaskDialogStartupLocation
        CenterScreen
        CenterOwner
    End Enum

    Public Class TaskDialogButton
        Public ReadOnly Property Text As String
        Public ReadOnly Property Result As DialogResult

        Private Sub New(text As String, result As DialogResult)
            Me.Text = text
            Me.Result = result
        End Sub

        Public Shared ReadOnly Property OK As New TaskDialogButton("OK", DialogResult.OK)
    End Class

    Public Class TaskDialogPage
        Public Property Caption As String
        Public Property Heading As String
        Public Property Text As String
        Public Property Icon As TaskDialogIcon
        Public ReadOnly Property Buttons As New List(Of TaskDialogButton)
    End Class

    Public NotInheritable Class TaskDialog
        ''' <summary>
        ''' startupLocation and page.Buttons are ignored and OK is always returned, whereas the real
        ''' TaskDialog shows the page's buttons and returns the one clicked.
        ''' </summary>
        Public Shared Function ShowDialog(page As TaskDialogPage, Optional startupLocation As TaskDialogStartupLocation = TaskDialogStartupLocation.CenterOwner) As TaskDialogButton
            Dim icono As MessageBoxIcon = MessageBoxIcon.None
            Select Case page.Icon
                Case TaskDialogIcon.Information : icono = MessageBoxIcon.Information
                Case TaskDialogIcon.Warning : icono = MessageBoxIcon.Warning
                Case TaskDialogIcon.Error : icono = MessageBoxIcon.Error
            End Select
            Dim texto As String = If(String.IsNullOrEmpty(page.Heading), page.Text, page.Heading & vbCrLf & vbCrLf & page.Text)
            MessageBox.Show(texto, page.Caption, MessageBoxButtons.OK, icono)
            Return TaskDialogButton.OK
        End Function
    End Class

End Namespace
