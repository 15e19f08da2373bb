' Declares a module whose one public routine, Load_Pinnwand, takes a single string argument,
' PRJ_ID, passed by value.
Imports NorvoZo
Imports TXDrawing
Imports NorvoZo.DocumentServer
Imports TXDrawing.DocumentServer
Imports TXSpell
Imports System.IO.Compression
Imports sev.Lock
Imports ComponentPro.IO
Imports ComponentPro.Compression
Imports ComponentPro.Compression.Zip

Module S1_Pinnwand

    Public Sub Load_Pinnwand(ByVal PRJ_ID As String)


    End Sub


End Module
