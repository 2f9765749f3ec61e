''' <summary>
''' Declares the class chikuran and gives it no members.
''' </summary>
Public Class chikuran

End Class
