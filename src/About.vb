''' <summary>
''' Form shown from the Personalise about link; declares no members itself.
''' </summary>
Public Class About

End Class
