''' <summary>
''' Sealed class with an empty Load handler, so loading runs no extra code.
''' </summary>
Public NotInheritable Class smart

    Private Sub smart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
End Class
