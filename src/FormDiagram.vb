''' <summary>
''' Declares the diagram form class; no behavior is defined in this code.
''' </summary>
Public Class FormDiagram
End Class
