''' <summary>
''' Empty form class; the tests meet it as a modal dialog during searches.
''' </summary>
Public Class fFindMs

End Class
