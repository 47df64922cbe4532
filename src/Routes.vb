''' <summary>
''' Shows the routes picture. It opens modeless, beside the board.
''' </summary>
Public Class Routes

End Class
