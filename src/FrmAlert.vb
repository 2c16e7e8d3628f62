''' <summary>
''' A notification in the bottom right corner of the screen, coloured by its type, that closes
''' itself after TmrClose's interval without taking the focus from Form1.
''' </summary>
Public Class FrmAlert
    Public Enum AlertType
        success
        failed
        info
    End Enum

    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property

    Public Sub ShowAlert(message As String, type As AlertType)
        LblMsg.Text = message
        Select Case type
            Case AlertType.success
                BackColor = Color.FromArgb(0, 172, 151)
            Case AlertType.failed
                BackColor = Color.FromArgb(227, 44, 74)
            Case Else
                BackColor = Color.DeepSkyBlue
        End Select
        Dim area = Screen.PrimaryScreen.WorkingArea
        Location = New Point(area.Right - Width - 10, area.Bottom - Height - 10)
        Show()
        TmrClose.Start()
    End Sub

    Private Sub TmrClose_Tick(sender As Object, e As EventArgs) Handles TmrClose.Tick
        TmrClose.Stop()
        Close()
    End Sub
End Class
