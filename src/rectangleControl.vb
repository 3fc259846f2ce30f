' Declares a user control with no members beyond its designer setup.
Public Class rectangleControl
End Class
