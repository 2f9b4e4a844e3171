''' <summary>
''' One envelope entry, holding an integer Estado.
''' </summary>
Public Class CEnvolElem

    Property Estado As Integer

End Class
