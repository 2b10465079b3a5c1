' The help window that Main and Auswertung title and show from their Hilfe menu items.
Public Class Hilfe
End Class
