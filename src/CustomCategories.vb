''' <summary>
''' Its only shown behavior is calling its own Close when cmdClose raises Click.
''' </summary>
Public Class CustomCategories

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
