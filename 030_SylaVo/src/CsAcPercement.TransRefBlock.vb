Imports LorbeNia

Partial Public Class CsAcPercement
    ''' <summary>
    ''' Sets the transparency (0..90 scale, as GetTransRefBlock reads it) of the Solids of the
    ''' named block definition, the counterpart of GetTransRefBlock.
    ''' </summary>
    Private Sub SetTransRefBlock(ByVal BlocName As String, ByVal Tranparency As Short)
        CsBlockTransparence.ModTransRefBlock(BlocName, CsBlockTransparence.TransparencyToByte(Tranparency))
    End Sub
End Class
