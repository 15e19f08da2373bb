' Stand-in for the outside drawing library NorvoZo, which can't be had here. Written from the
' callers in 003_Presets: only the members the presets call.
Namespace NorvoZo.Drawing

    Public NotInheritable Class Helper

        ''' <summary>The value of the literal formula "val n": n itself.</summary>
        Public Shared Function FmlaLiteralValue(n As Double) As Double
            Return n
        End Function

    End Class

End Namespace
