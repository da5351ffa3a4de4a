''' <summary>
''' Form class whose handler for the ValueChanged event of tdate is empty.
''' </summary>
Public Class FrmCreateBooking
    Private Sub tdate_ValueChanged(sender As Object, e As EventArgs) Handles tdate.ValueChanged

    End Sub
End Class
