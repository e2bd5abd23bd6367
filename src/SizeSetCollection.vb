''' <summary>
''' Adds no members, so all behavior and state come from the inherited base class.
''' </summary>
Public Class SizeSetCollection
    Inherits draritro.cmnlib.SizeSetCollectionBase
End Class
