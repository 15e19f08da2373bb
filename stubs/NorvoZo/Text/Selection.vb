' Stand-in for the outside library NorvoZo (rich-text editor), which can't be had here.
' The selection of a text part (the main text, a header or footer, a text frame) and the
' formatting objects reached through it: ParagraphFormat, PageMargins, PageSize, InputPosition.
Namespace NorvoZo

    ''' <summary>
    ''' What a Selection works on: a text part with its model, its selection and what has to
    ''' happen after a change (display, undo, events).
    ''' </summary>
    Friend MustInherit Class TextHost
        Friend Model As New DocModel
        Friend SelStart As Integer
        Friend SelLength As Integer
        ''' <summary>Where the text last set through Selection.Text began (-1: none).</summary>
        Friend InsertAnchor As Integer = -1
        ''' <summary>Format for text inserted at a collapsed selection, set by the format setters.</summary>
        Friend Pending As CharFormat

        ''' <summary>Called before the model changes (undo).</summary>
        Friend Overridable Sub BeforeEdit()
        End Sub
        ''' <summary>Called after character formats changed in a range.</summary>
        Friend Overridable Sub AfterFormat(start As Integer, len As Integer)
        End Sub
        ''' <summary>Called after paragraph formats changed.</summary>
        Friend Overridable Sub AfterParaFormat()
        End Sub
        ''' <summary>Called after the selection was set by the program.</summary>
        Friend Overridable Sub AfterSelect()
        End Sub
        ''' <summary>Called after a Selection.Text change (the model change itself is reported by the model).</summary>
        Friend Overridable Sub AfterTextSet()
        End Sub
        ''' <summary>Latest selection (the main text takes it from the user's caret first).</summary>
        Friend Overridable Sub SyncSelection()
        End Sub
        ''' <summary>Text shown for position i when it holds a field mark.</summary>
        Friend Overridable Function FieldText(index As Integer) As String
            Return ""
        End Function

        Friend Sub ClampSelection()
            Dim s = SelStart, l = SelLength
            Model.Clamp(s, l)
            SelStart = s
            SelLength = l
        End Sub
    End Class

    ''' <summary>
    ''' The selected range of a text part, or the caret when Length is 0. Start and Length count a
    ''' paragraph break as one position. Setting Text replaces the selection (or inserts at the
    ''' caret) and leaves the caret after the new text (in a header, footer or text frame the new
    ''' text stays selected); a Length greater than 0 set right after that
    ''' counts from where the new text begins, so the new text can be selected and formatted.
    ''' Format properties set on a caret apply to the text inserted there next.
    ''' </summary>
    Public Class Selection
        Friend ReadOnly Host As TextHost

        Friend Sub New(host As TextHost)
            Me.Host = host
        End Sub

        Public Property Start As Integer
            Get
                Host.SyncSelection()
                Return Host.SelStart
            End Get
            Set(value As Integer)
                Host.SyncSelection()
                Host.SelStart = Math.Max(0, Math.Min(value, Host.Model.Length))
                Host.ClampSelection()
                Host.InsertAnchor = -1
                Host.Pending = Nothing
                Host.AfterSelect()
            End Set
        End Property

        Public Property Length As Integer
            Get
                Host.SyncSelection()
                Return Host.SelLength
            End Get
            Set(value As Integer)
                Host.SyncSelection()
                If value > 0 AndAlso Host.InsertAnchor >= 0 AndAlso Host.SelLength = 0 Then
                    Host.SelStart = Host.InsertAnchor
                End If
                Host.InsertAnchor = -1
                Host.SelLength = Math.Max(0, value)
                Host.ClampSelection()
                Host.AfterSelect()
            End Set
        End Property

        ''' <summary>The selected text; a paragraph break reads as CR LF.</summary>
        Public Property Text As String
            Get
                Host.SyncSelection()
                Return ReadText(Host, Host.SelStart, Host.SelLength)
            End Get
            Set(value As String)
                Host.SyncSelection()
                Dim s = DocModel.NormalizeBreaks(value)
                Host.BeforeEdit()
                Dim f As CharFormat
                If Host.SelLength > 0 Then
                    f = Host.Model.Fmt(Host.SelStart)
                Else
                    f = If(Host.Pending, Host.Model.FormatAt(Host.SelStart))
                End If
                Dim p = Host.SelStart
                Host.Model.Replace(p, Host.SelLength, s, f)
                Host.SelStart = p + s.Length
                Host.SelLength = 0
                Host.InsertAnchor = p
                Host.Pending = Nothing
                Host.AfterTextSet()
            End Set
        End Property

        Friend Shared Function ReadText(h As TextHost, start As Integer, len As Integer) As String
            Dim t = h.Model.GetText(start, len)
            If t.IndexOf(FieldMark) >= 0 Then
                Dim sb As New StringBuilder
                Dim k = 0
                For i = 0 To h.Model.Length - 1
                    If i >= start + len Then Exit For
                    If h.Model.Text(i) = FieldMark Then
                        If i >= start Then sb.Append(h.FieldText(k))
                        k += 1
                    ElseIf i >= start Then
                        sb.Append(h.Model.Text(i))
                    End If
                Next
                t = sb.ToString
            End If
            Return t.Replace(vbLf, vbCrLf)
        End Function

        ''' <summary>Marks the place of a page number field in a header or footer.</summary>
        Friend Const FieldMark As Char = ChrW(&HE000)

        Private Function CurrentFormat() As CharFormat
            Host.SyncSelection()
            If Host.SelLength > 0 Then Return Host.Model.Fmt(Host.SelStart)
            Return If(Host.Pending, Host.Model.FormatAt(Host.SelStart))
        End Function

        Private Sub Apply(change As Func(Of CharFormat, CharFormat))
            Host.SyncSelection()
            If Host.SelLength > 0 Then
                Host.BeforeEdit()
                Host.Model.ApplyChar(Host.SelStart, Host.SelLength, change)
                Host.AfterFormat(Host.SelStart, Host.SelLength)
            Else
                Host.Pending = change(If(Host.Pending, Host.Model.FormatAt(Host.SelStart)))
                Host.AfterFormat(Host.SelStart, 0)
            End If
        End Sub

        Public Property Bold As Boolean
            Get
                Return CurrentFormat.Bold
            End Get
            Set(value As Boolean)
                Apply(Function(f) f.WithBold(value))
            End Set
        End Property

        Public Property Italic As Boolean
            Get
                Return CurrentFormat.Italic
            End Get
            Set(value As Boolean)
                Apply(Function(f) f.WithItalic(value))
            End Set
        End Property

        Public Property Strikeout As Boolean
            Get
                Return CurrentFormat.Strikeout
            End Get
            Set(value As Boolean)
                Apply(Function(f) f.WithStrikeout(value))
            End Set
        End Property

        Public Property Underline As FontUnderlineStyle
            Get
                Return CurrentFormat.Underline
            End Get
            Set(value As FontUnderlineStyle)
                Apply(Function(f) f.WithUnderline(value))
            End Set
        End Property

        Public Property FontName As String
            Get
                Return CurrentFormat.FontName
            End Get
            Set(value As String)
                Apply(Function(f) f.WithFontName(value))
            End Set
        End Property

        ''' <summary>Font size in twips (points x 20).</summary>
        Public Property FontSize As Integer
            Get
                Return CurrentFormat.Size
            End Get
            Set(value As Integer)
                Apply(Function(f) f.WithSize(value))
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return CurrentFormat.ForeColor
            End Get
            Set(value As Color)
                Apply(Function(f) f.WithForeColor(value))
            End Set
        End Property

        ''' <summary>Background (highlight) of the text; Color.Transparent removes it.</summary>
        Public Property TextBackColor As Color
            Get
                Dim f = CurrentFormat()
                Return If(f.HasBack, f.BackColor, Color.Transparent)
            End Get
            Set(value As Color)
                Apply(Function(f) f.WithBackColor(value))
            End Set
        End Property

        ''' <summary>Format of the paragraphs the selection touches.</summary>
        Public ReadOnly Property ParagraphFormat As ParagraphFormat
            Get
                Return New ParagraphFormat(Host, Function()
                                                     Host.SyncSelection()
                                                     Dim f, l As Integer
                                                     Host.Model.ParaRange(Host.SelStart, Host.SelLength, f, l)
                                                     Dim r As New List(Of ParaData)
                                                     For i = f To Math.Min(l, Host.Model.Paras.Count - 1)
                                                         r.Add(Host.Model.Paras(i))
                                                     Next
                                                     Return r
                                                 End Function)
            End Get
        End Property

        ''' <summary>Writes the selected range as a file of its own (HTML, RTF, PDF or Word).</summary>
        Public Sub Save(path As String, type As StreamType)
            Host.SyncSelection()
            Dim part = Host.Model.SubModel(Host.SelStart, Host.SelLength)
            Dim tc = TryCast(Host, TextControl.MainHost)
            DocumentWriter.SaveModel(part, path, type, If(tc IsNot Nothing, tc.Owner, Nothing))
        End Sub
    End Class

    ''' <summary>
    ''' Paragraph format of a paragraph, of the paragraphs a selection touches, or the document's
    ''' default (for paragraphs that never set a value). Indents and distances are twips,
    ''' LineSpacing is percent. LeftIndent places the first line; HangingIndent is added for the
    ''' lines after it (LeftIndent n with HangingIndent -n indents only the first line).
    ''' </summary>
    Public Class ParagraphFormat
        Private ReadOnly host As TextHost
        Private ReadOnly targets As Func(Of List(Of ParaData))
        Private ReadOnly isDefault As Boolean

        Friend Sub New(host As TextHost, targets As Func(Of List(Of ParaData)))
            Me.host = host
            Me.targets = targets
        End Sub

        ''' <summary>The document's default paragraph format.</summary>
        Friend Sub New(host As TextHost)
            Me.host = host
            Me.isDefault = True
            Me.targets = Function() New List(Of ParaData) From {host.Model.DefaultPara}
        End Sub

        Private Function First() As ParaData
            Dim t = targets()
            If t.Count = 0 Then Return host.Model.DefaultPara
            If isDefault Then Return t(0)
            Return t(0).Effective(host.Model.DefaultPara)
        End Function

        Private Sub SetAll(change As Action(Of ParaData))
            If Not isDefault Then host.BeforeEdit()
            For Each p In targets()
                change(p)
            Next
            host.AfterParaFormat()
        End Sub

        Public Property Alignment As HorizontalAlignment
            Get
                Return If(First.Alignment, HorizontalAlignment.Left)
            End Get
            Set(value As HorizontalAlignment)
                SetAll(Sub(p) p.Alignment = value)
            End Set
        End Property

        Public Property LeftIndent As Integer
            Get
                Return If(First.LeftIndent, 0)
            End Get
            Set(value As Integer)
                SetAll(Sub(p) p.LeftIndent = value)
            End Set
        End Property

        Public Property HangingIndent As Integer
            Get
                Return If(First.HangingIndent, 0)
            End Get
            Set(value As Integer)
                SetAll(Sub(p) p.HangingIndent = value)
            End Set
        End Property

        Public Property TopDistance As Integer
            Get
                Return If(First.TopDistance, 0)
            End Get
            Set(value As Integer)
                SetAll(Sub(p) p.TopDistance = value)
            End Set
        End Property

        Public Property BottomDistance As Integer
            Get
                Return If(First.BottomDistance, 0)
            End Get
            Set(value As Integer)
                SetAll(Sub(p) p.BottomDistance = value)
            End Set
        End Property

        Public Property LineSpacing As Integer
            Get
                Return If(First.LineSpacing, 100)
            End Get
            Set(value As Integer)
                SetAll(Sub(p) p.LineSpacing = Math.Max(1, value))
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Page margins, in millimetres once the control's PageUnit is set (see MeasuringUnit). A section's margins count once one
    ''' is set; the page layout (PDF, printing) and the RTF take the control's own instead where those were set later.
    ''' </summary>
    Public Class PageMargins
        Private t, l, r, b As Double
        Friend SetAt As Integer         ' when one was last set (0: never), to tell the later of two
        Private Shared sets As Integer

        Private Sub MarkSet()
            sets += 1
            SetAt = sets
        End Sub

        Public Sub New()
        End Sub

        Friend Sub New(top As Double, left As Double, right As Double, bottom As Double)
            t = top : l = left : r = right : b = bottom
        End Sub

        Public Property Top As Double
            Get
                Return t
            End Get
            Set(value As Double)
                t = value : MarkSet()
            End Set
        End Property

        Public Property Left As Double
            Get
                Return l
            End Get
            Set(value As Double)
                l = value : MarkSet()
            End Set
        End Property

        Public Property Right As Double
            Get
                Return r
            End Get
            Set(value As Double)
                r = value : MarkSet()
            End Set
        End Property

        Public Property Bottom As Double
            Get
                Return b
            End Get
            Set(value As Double)
                b = value : MarkSet()
            End Set
        End Property
    End Class

    ''' <summary>Page size, in millimetres once the control's PageUnit is set (see MeasuringUnit).</summary>
    Public Class PageSize
        Public Property Width As Double
        Public Property Height As Double

        Friend Sub New(width As Double, height As Double)
            Me.Width = width
            Me.Height = height
        End Sub
    End Class

    ''' <summary>A text position: the caret of the control (with its page) or one to move it to.</summary>
    Public Class InputPosition
        Private ReadOnly pos As Integer
        Private ReadOnly pg As Integer

        Public Sub New(textPosition As Integer)
            pos = textPosition
            pg = 1
        End Sub

        Friend Sub New(textPosition As Integer, page As Integer)
            pos = textPosition
            pg = page
        End Sub

        Public ReadOnly Property TextPosition As Integer
            Get
                Return pos
            End Get
        End Property

        ''' <summary>Page (1-based) the position lies on.</summary>
        Public ReadOnly Property Page As Integer
            Get
                Return pg
            End Get
        End Property
    End Class

End Namespace
