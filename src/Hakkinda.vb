''' <summary>
''' Holds no code of its own; the About menu item opens it as a form.
''' </summary>
Public Class Hakkinda

End Class
