' Declares an empty hero class with no members.
Public Class Herocls

End Class
