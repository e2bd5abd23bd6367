''' <summary>
''' Named size; the three-argument constructor passes height and width to Size in width-height
''' order.
''' </summary>
Public Class SizeSet
    Inherits draritro.cmnlib.SizeSetBase

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal NewName As Object, ByVal NewHeight As Object, ByVal NewWidth As Object)
        MyBase.New(NewName, New Size(NewWidth, NewHeight))
    End Sub

End Class
