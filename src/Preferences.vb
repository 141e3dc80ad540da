Public Class Preferences
    Inherits Form
End Class
