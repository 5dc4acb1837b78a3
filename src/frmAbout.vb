''' <summary>
''' About dialog: the program's title, its ministry and the version that frmMain shows.
''' </summary>
Public Class frmAbout

End Class
