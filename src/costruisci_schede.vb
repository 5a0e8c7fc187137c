''' <summary>
''' Declares no members, so it holds no state and adds no behaviour.
''' </summary>
Public Class costruisci_schede

End Class
