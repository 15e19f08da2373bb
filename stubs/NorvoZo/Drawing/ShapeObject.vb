' Stand-in for the outside drawing library NorvoZo, which can't be had here. Written from the
' callers in 003_Presets: only the members the presets call.
Namespace NorvoZo.Drawing

    ''' <summary>
    ''' Base of the presets. A preset binds a shape, sets its default adjustments and then calls
    ''' SetLoadedAvLstValues. An adjustment left at Nothing is one the preset does not define.
    ''' </summary>
    Public MustInherit Class ShapeObject

        Protected shape As Shape

        Protected adj, adj1, adj2, adj3, adj4, adj5 As Double?
        Protected hf, vf As Double?
        Protected SaveHF, SaveVF As Boolean

        ' The presets also name the same adjustments this way.
        Protected Property Adjustment As Double?
            Get
                Return adj
            End Get
            Set(value As Double?)
                adj = value
            End Set
        End Property

        Protected Property Adjustment1 As Double?
            Get
                Return adj1
            End Get
            Set(value As Double?)
                adj1 = value
            End Set
        End Property

        Protected Property Adjustment2 As Double?
            Get
                Return adj2
            End Get
            Set(value As Double?)
                adj2 = value
            End Set
        End Property

        Protected Property Adjustment3 As Double?
            Get
                Return adj3
            End Get
            Set(value As Double?)
                adj3 = value
            End Set
        End Property

        Protected Property Adjustment4 As Double?
            Get
                Return adj4
            End Get
            Set(value As Double?)
                adj4 = value
            End Set
        End Property

        Protected Property Adjustment5 As Double?
            Get
                Return adj5
            End Get
            Set(value As Double?)
                adj5 = value
            End Set
        End Property

        Protected Property AdjustmentVf As Double?
            Get
                Return vf
            End Get
            Set(value As Double?)
                vf = value
            End Set
        End Property

        ''' <summary>
        ''' Values stored on the shape replace the preset's defaults; the results go into the shape's
        ''' AvLst. hf and vf go there only when SaveHF / SaveVF is set.
        ''' </summary>
        Protected Sub SetLoadedAvLstValues(s As Shape)
            SetLoaded(s, "adj", adj, True)
            SetLoaded(s, "adj1", adj1, True)
            SetLoaded(s, "adj2", adj2, True)
            SetLoaded(s, "adj3", adj3, True)
            SetLoaded(s, "adj4", adj4, True)
            SetLoaded(s, "adj5", adj5, True)
            SetLoaded(s, "hf", hf, SaveHF)
            SetLoaded(s, "vf", vf, SaveVF)
        End Sub

        ' A name the preset does not define stays undefined, whatever the shape stores for it.
        Private Shared Sub SetLoaded(s As Shape, name As String, ByRef value As Double?, save As Boolean)
            If Not value.HasValue Then Return
            Dim stored As Double
            If s.LoadedAvLst.TryGetValue(name, stored) Then value = stored
            If save Then s.AvLst(name) = value.Value
        End Sub

    End Class

End Namespace
