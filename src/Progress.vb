''' <summary>
''' Declares the progress class, which has no members of its own here.
''' </summary>
Public Class progress

End Class
