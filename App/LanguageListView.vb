''' <summary>
''' The list of languages in the Language dialog.
''' </summary>
Public Class LanguageListView
    Inherits ListView
End Class
