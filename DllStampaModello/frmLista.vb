''' <summary>
''' Holds lstvLista, the queue of the page files that clsStampaModello saves: each item's text is a
''' file's path, in the order the pages were saved. The form is never shown.
''' </summary>
Public Class frmLista

End Class
