''' <summary>
''' Plain fields for a user's id, password and invisibility flag.
''' </summary>
Public Class clsUserInfo
    Public UserId As String
    Public Password As String
    Public IsInvisible As Boolean
End Class
