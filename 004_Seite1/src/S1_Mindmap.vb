' Load_Mindmap receives a project ID as text and contains no statements, so calling it has no
' effect; the imports bring in drawing, registry, reflection and figure namespaces.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System
Imports System.Reflection
Imports Microsoft.Win32
Imports TXDrawing.Windows.Forms
Imports TXDrawing
Imports TXDrawing.AutoConnectionOption
Imports TXDrawing.Figures
Imports TXDrawing.Rendering

Module S1_Mindmap

    '######################################################################################
    Public Sub Load_Mindmap(ByVal PRJ_ID As String)
        '###################################################################################
        '###################################################################################

    End Sub ' Load_Mindmap()


End Module
