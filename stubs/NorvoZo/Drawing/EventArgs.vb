' Stand-in for the outside drawing library NorvoZo, which can't be had here. Written from the
' callers in 003_Presets (NorvoZo/Drawing/Delegates.cs names these two types; nothing reads them).
Namespace NorvoZo.Drawing

    Public Class ShapeEventArgs
        Inherits EventArgs
    End Class

    Public Class ViewChangedEventArgs
        Inherits EventArgs
    End Class

End Namespace
