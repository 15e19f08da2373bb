' Stand-in for ComponentPro.IO.FileTransferType (outside library, not available here).
' Values as noted in Seite 1 (Form_System.vb): Ascii = 0, Binary = 1.
Namespace ComponentPro.IO

    Public Enum FileTransferType
        Ascii = 0
        Binary = 1
    End Enum

End Namespace
