' Stand-in for the outside drawing library NorvoZo, which can't be had here. Written from the
' callers in 003_Presets: only the members the presets call.
Namespace NorvoZo.Drawing

    ''' <summary>A drawn shape. It keeps its adjustment list; a preset clears and refills it.</summary>
    Public Class Shape

        ''' <summary>The shape's adjustment list (name -> value), the one saved with the shape.</summary>
        Public ReadOnly Property AvLst As New Hashtable

        ''' <summary>Adjustment values stored with the shape (loaded from a document); they win over a preset's defaults.</summary>
        Public ReadOnly Property LoadedAvLst As New Dictionary(Of String, Double)

        ''' <summary>The shape's outline.</summary>
        Public ReadOnly Property Path As New ShapePath

        ''' <summary>The shape's geometry (called under this name by the presets).</summary>
        Public Function ᜀ() As ShapeGeometry
            Return New ShapeGeometry(Me)
        End Function

    End Class

    ''' <summary>The geometry of a shape; its adjustment list is the shape's AvLst.</summary>
    Public Class ShapeGeometry

        Private ReadOnly owner As Shape

        Friend Sub New(owner As Shape)
            Me.owner = owner
        End Sub

        ''' <summary>The adjustment list (called under this name by the presets).</summary>
        Public Function ᜀ() As Hashtable
            Return owner.AvLst
        End Function

    End Class

    ''' <summary>The outline of a shape.</summary>
    Public Class ShapePath

        Public ReadOnly Property Segments As New ArrayList

    End Class

End Namespace
