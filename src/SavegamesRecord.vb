''' <summary>
''' Holds one game state as a value type, so assigning it copies every field: identifier, stage,
''' current player, four stick values, remaining score, text fields and three flags.
''' </summary>
Friend Structure SavegamesRecord
    Public ID As Integer
    Public GAMESTAGE As String
    Public CURRENT_PLAYER As Integer
    Public TXT_INFO As String
    Public Stick1 As Integer
    Public Stick2 As Integer
    Public Stick3 As Integer
    Public Stick4 As Integer
    Public RemainingScore As Integer
    Public DESCRIPTION As String
    Public ApplyRule8 As Boolean
    Public BTN_CAST_ENABLED As Boolean
    Public btn_moves_enabled As Boolean
End Structure
