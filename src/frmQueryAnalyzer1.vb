''' <summary>
''' Empty class declaration; this body adds no fields or methods.
''' </summary>
Public Class frmQueryAnalyzer1

End Class
