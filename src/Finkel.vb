''' <summary>
''' Window opened modally from the main form's menu; clicking OK closes it and returns control
''' there.
''' </summary>
Public Class Finkel

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        Me.Close()
    End Sub

End Class
