''' <summary>
''' Declares the ProgressPopup class; this declaration adds no members or behavior.
''' </summary>
Public Class ProgressPopup

End Class
