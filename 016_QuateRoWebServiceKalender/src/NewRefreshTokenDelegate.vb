''' <summary>
''' Callback signature that takes a refresh token string and returns nothing.
''' </summary>
Public Delegate Sub NewRefreshTokenDelegate(ByVal RefreshToken As String)
