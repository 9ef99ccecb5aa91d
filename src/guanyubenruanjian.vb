''' <summary>
''' Declares guanyubenruanjian with no members here; MenuItem18_Click calls its Show.
''' </summary>
Public Class guanyubenruanjian

End Class
