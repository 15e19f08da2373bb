' Stand-in for the outside library NorvoZo (rich-text editor), which can't be had here.
' The document structure reached through the text control: paragraphs, sections with their
' format, headers and footers with page number fields, notes anchored in the text
' (SubTextParts), text frames with hypertext links, the load/save/append settings and the event
' arguments. Only the members 004_Seite1 uses.
Namespace NorvoZo

    ''' <summary>A text part outside the main text: a header, footer or text frame.</summary>
    Friend NotInheritable Class PartHost
        Inherits TextHost
        Friend Fields As New List(Of PageNumberField)
        Friend Owner As TextControl

        Friend Overrides Function FieldText(index As Integer) As String
            If index < Fields.Count Then Return Fields(index).Render(Fields(index).StartNumber, 1)
            Return ""
        End Function

        Friend Overrides Sub BeforeEdit()
            If Owner IsNot Nothing Then Owner.NotifyChanged()
        End Sub

        ''' <summary>Text set through the selection stays selected: the program reads a header's title back from it and formats it.</summary>
        Friend Overrides Sub AfterTextSet()
            SelLength = SelStart - InsertAnchor
            SelStart = InsertAnchor
        End Sub
    End Class

    '---------------------------------------------------------------------------------------
    ' Paragraphs
    '---------------------------------------------------------------------------------------

    ''' <summary>A paragraph of the main text.</summary>
    Public Class Paragraph
        Private ReadOnly host As TextHost
        Private ReadOnly index As Integer
        Private ReadOnly pStart As Integer
        Private ReadOnly pLength As Integer

        Friend Sub New(host As TextHost, index As Integer, start As Integer, length As Integer)
            Me.host = host
            Me.index = index
            pStart = start
            pLength = length
        End Sub

        ''' <summary>Position of the first character (0-based).</summary>
        Public ReadOnly Property Start As Integer
            Get
                Return pStart
            End Get
        End Property

        ''' <summary>Number of characters, without the paragraph break.</summary>
        Public ReadOnly Property Length As Integer
            Get
                Return pLength
            End Get
        End Property

        Public ReadOnly Property Format As ParagraphFormat
            Get
                Return New ParagraphFormat(host, Function() New List(Of ParaData) From {host.Model.Paras(Math.Min(index, host.Model.Paras.Count - 1))})
            End Get
        End Property
    End Class

    ''' <summary>The paragraphs of the main text, as they are when enumerated.</summary>
    Public Class ParagraphCollection
        Implements IEnumerable
        Private ReadOnly host As TextHost

        Friend Sub New(host As TextHost)
            Me.host = host
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return host.Model.Paras.Count
            End Get
        End Property

        Public Function GetEnumerator() As ParagraphEnumerator
            Dim starts = host.Model.ParaStarts()
            Dim list As New List(Of Paragraph)
            For i = 0 To starts.Count - 1
                Dim e = If(i + 1 < starts.Count, starts(i + 1) - 1, host.Model.Length)
                list.Add(New Paragraph(host, i, starts(i), e - starts(i)))
            Next
            Return New ParagraphEnumerator(list)
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        Public Class ParagraphEnumerator
            Implements IEnumerator
            Private ReadOnly list As List(Of Paragraph)
            Private i As Integer = -1

            Friend Sub New(list As List(Of Paragraph))
                Me.list = list
            End Sub

            Public ReadOnly Property Current As Paragraph
                Get
                    Return list(i)
                End Get
            End Property

            Private ReadOnly Property Current1 As Object Implements IEnumerator.Current
                Get
                    Return Current
                End Get
            End Property

            Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
                i += 1
                Return i < list.Count
            End Function

            Public Sub Reset() Implements IEnumerator.Reset
                i = -1
            End Sub
        End Class
    End Class

    ''' <summary>The characters of the main text (only counted).</summary>
    Public Class TextCharCollection
        Private ReadOnly host As TextHost

        Friend Sub New(host As TextHost)
            Me.host = host
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return host.Model.Length
            End Get
        End Property
    End Class

    '---------------------------------------------------------------------------------------
    ' Sections, headers, footers, page numbers
    '---------------------------------------------------------------------------------------

    ''' <summary>Page settings of a section. Its margins count once one of them is set (see PageMargins).</summary>
    Public Class SectionFormat
        Public ReadOnly Property PageMargins As New PageMargins
        Public Property Landscape As Boolean
        Public Property RestartPageNumbering As Boolean
    End Class

    ''' <summary>A section of the main text: from Start up to the next section.</summary>
    Public Class Section
        Friend ReadOnly Owner As TextControl
        Friend StartPos As Integer
        Friend BreakKind As SectionBreakKind

        Friend Sub New(owner As TextControl, start As Integer)
            Me.Owner = owner
            StartPos = start
            HeadersAndFooters = New HeaderFooterCollection(owner)
        End Sub

        Public ReadOnly Property Format As New SectionFormat
        Public ReadOnly Property HeadersAndFooters As HeaderFooterCollection

        Public ReadOnly Property Start As Integer
            Get
                Return StartPos
            End Get
        End Property

        ''' <summary>Selects the text of the section.</summary>
        Public Sub [Select]()
            Dim e = Owner.SectionEnd(Me)
            Owner.Selection.Start = StartPos
            Owner.Selection.Length = e - StartPos
        End Sub
    End Class

    ''' <summary>The sections of the main text; the first always exists and starts at 0.</summary>
    Public Class SectionCollection
        Private ReadOnly owner As TextControl

        Friend Sub New(owner As TextControl)
            Me.owner = owner
        End Sub

        ''' <summary>Section number index (1-based).</summary>
        Default Public ReadOnly Property Item(index As Integer) As Section
            Get
                If index < 1 OrElse index > owner.SectionList.Count Then Return Nothing
                Return owner.SectionList(index - 1)
            End Get
        End Property

        ''' <summary>The section the caret is in.</summary>
        Public Function GetItem() As Section
            Return owner.SectionAt(owner.Selection.Start)
        End Function

        ''' <summary>Starts a new section at textPosition; False when one already starts there.</summary>
        Public Function Add(kind As SectionBreakKind, textPosition As Integer) As Boolean
            Return owner.AddSection(kind, textPosition)
        End Function
    End Class

    ''' <summary>The headers and footers of a section.</summary>
    Public Class HeaderFooterCollection
        Private ReadOnly owner As TextControl
        Friend ReadOnly Items As New Dictionary(Of HeaderFooterType, HeaderFooter)

        Friend Sub New(owner As TextControl)
            Me.owner = owner
        End Sub

        ''' <summary>Adds an (empty) header or footer; False when the section has one of this kind.</summary>
        Public Function Add(type As HeaderFooterType) As Boolean
            If Items.ContainsKey(type) Then Return False
            Items(type) = New HeaderFooter(owner, type)
            owner?.NotifyChanged()
            Return True
        End Function

        ''' <summary>The header or footer of this kind, or Nothing.</summary>
        Public Function GetItem(type As HeaderFooterType) As HeaderFooter
            Dim hf As HeaderFooter = Nothing
            Items.TryGetValue(type, hf)
            Return hf
        End Function

        Public Sub Remove(type As HeaderFooterType)
            If Items.Remove(type) Then owner?.NotifyChanged()
        End Sub
    End Class

    ''' <summary>A header or footer: a text part of its own, printed on the pages of its section.</summary>
    Public Class HeaderFooter
        Friend ReadOnly Part As New PartHost
        Friend ReadOnly Type As HeaderFooterType
        Private ReadOnly sel As Selection
        Friend IsActive As Boolean

        Friend Sub New(owner As TextControl, type As HeaderFooterType)
            Me.Type = type
            Part.Owner = owner
            If owner IsNot Nothing Then
                Part.Model.DefaultChar = owner.DefaultCharFormat
            End If
            sel = New Selection(Part)
            PageNumberFields = New PageNumberFieldCollection(Me)
        End Sub

        Public ReadOnly Property Selection As Selection
            Get
                Return sel
            End Get
        End Property

        ''' <summary>Distance from the page edge, twips.</summary>
        Public Property Distance As Integer = 720

        Public ReadOnly Property PageNumberFields As PageNumberFieldCollection

        ''' <summary>Makes the header or footer the part that is edited (programmatic: no event).</summary>
        Public Sub Activate()
            IsActive = True
        End Sub

        Public Sub Deactivate()
            IsActive = False
        End Sub
    End Class

    ''' <summary>The page number fields of a header or footer.</summary>
    Public Class PageNumberFieldCollection
        Private ReadOnly hf As HeaderFooter

        Friend Sub New(hf As HeaderFooter)
            Me.hf = hf
        End Sub

        ''' <summary>Inserts the field at the caret of the header or footer.</summary>
        Public Function Add(field As PageNumberField) As Boolean
            Dim h = hf.Part
            h.ClampSelection()
            Dim pos = h.SelStart
            ' the field's place among the fields already there
            Dim k = 0
            For i = 0 To pos - 1
                If h.Model.Text(i) = Selection.FieldMark Then k += 1
            Next
            h.BeforeEdit()
            h.Model.Replace(pos, h.SelLength, Selection.FieldMark, If(h.Pending, h.Model.FormatAt(pos)))
            h.Fields.Insert(k, field)
            h.SelStart = pos + 1
            h.SelLength = 0
            Return True
        End Function
    End Class

    ''' <summary>A field that shows the page number (or the number of pages).</summary>
    Public Class PageNumberField
        Friend ReadOnly StartNumber As Integer
        Friend ReadOnly NumberFormat As NumberFormat

        Public Sub New(startNumber As Integer, numberFormat As NumberFormat)
            Me.StartNumber = startNumber
            Me.NumberFormat = numberFormat
        End Sub

        Public Property Editable As Boolean = True
        Public Property DoubledInputPosition As Boolean
        ''' <summary>Shows the number of pages instead of the page number.</summary>
        Public Property ShowNumberOfPages As Boolean

        ''' <summary>The text for a page: number = page within its section + StartNumber - 1.</summary>
        Friend Function Render(pageNumber As Integer, totalPages As Integer) As String
            Dim n = If(ShowNumberOfPages, totalPages, pageNumber)
            Select Case NumberFormat
                Case NumberFormat.VerticalBars
                    Return "| " & n.ToString & " |"
                Case Else
                    ' DoubleByteArabicNumberString: the digits stay the ordinary ones, which every font has
                    Return n.ToString
            End Select
        End Function
    End Class

    '---------------------------------------------------------------------------------------
    ' Notes anchored in the text
    '---------------------------------------------------------------------------------------

    ''' <summary>
    ''' A note on a range of the text. It moves with the text when text is typed or deleted
    ''' before it, and is kept in the RTF the control writes (read back with LoadSubTextParts).
    ''' </summary>
    Public Class SubTextPart
        Friend PStart As Integer
        Friend PLength As Integer

        Public Sub New(name As String, id As Integer, start As Integer, length As Integer)
            Me.Name = If(name, "")
            Me.ID = id
            PStart = Math.Max(0, start)
            PLength = Math.Max(0, length)
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property ID As Integer
        ''' <summary>The note's content (the program stores a string).</summary>
        Public Property Data As Object

        Public ReadOnly Property Start As Integer
            Get
                Return PStart
            End Get
        End Property

        Public ReadOnly Property Length As Integer
            Get
                Return PLength
            End Get
        End Property
    End Class

    ''' <summary>The notes of the main text, ordered by position.</summary>
    Public Class SubTextPartCollection
        Implements IEnumerable
        Friend ReadOnly Items As New List(Of SubTextPart)
        Private ReadOnly owner As TextControl

        Friend Sub New(owner As TextControl)
            Me.owner = owner
        End Sub

        Public Function Add(part As SubTextPart) As Boolean
            If part Is Nothing OrElse Items.Contains(part) Then Return False
            Dim i = 0
            While i < Items.Count AndAlso Items(i).PStart <= part.PStart
                i += 1
            End While
            Items.Insert(i, part)
            owner.NotifyChanged()
            Return True
        End Function

        ''' <summary>Removes a note (the text stays); the two flags are not needed here.</summary>
        Public Sub Remove(part As SubTextPart, removeText As Boolean, keepFormat As Boolean)
            If Items.Remove(part) Then owner.NotifyChanged()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        ''' <summary>Enumerates a copy, so notes can be removed while enumerating.</summary>
        Public Function GetEnumerator() As SubTextPartEnumerator
            Return New SubTextPartEnumerator(New List(Of SubTextPart)(Items))
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        Public Class SubTextPartEnumerator
            Implements IEnumerator
            Private ReadOnly list As List(Of SubTextPart)
            Private i As Integer = -1

            Friend Sub New(list As List(Of SubTextPart))
                Me.list = list
            End Sub

            Public ReadOnly Property Current As Object Implements IEnumerator.Current
                Get
                    Return list(i)
                End Get
            End Property

            Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
                i += 1
                Return i < list.Count
            End Function

            Public Sub Reset() Implements IEnumerator.Reset
                i = -1
            End Sub
        End Class
    End Class

    '---------------------------------------------------------------------------------------
    ' Text frames and hypertext links
    '---------------------------------------------------------------------------------------

    ''' <summary>A field in a text part: Start is 1-based.</summary>
    Public Class TextField
        Friend FStart As Integer = 1
        Friend FLength As Integer
        Friend FText As String = ""

        Public ReadOnly Property Start As Integer
            Get
                Return FStart
            End Get
        End Property

        Public ReadOnly Property Length As Integer
            Get
                Return FLength
            End Get
        End Property
    End Class

    ''' <summary>A link: shown text and target (URL).</summary>
    Public Class HypertextLink
        Inherits TextField

        Public Sub New(text As String, target As String)
            FText = If(text, "")
            FLength = FText.Length
            Me.Target = If(target, "")
        End Sub

        Public ReadOnly Property Target As String
    End Class

    ''' <summary>The links of a text frame.</summary>
    Public Class HypertextLinkCollection
        Private ReadOnly frame As TextFrame
        Friend ReadOnly Items As New List(Of HypertextLink)

        Friend Sub New(frame As TextFrame)
            Me.frame = frame
        End Sub

        ''' <summary>Inserts the link's text at the caret of the frame.</summary>
        Public Function Add(link As HypertextLink) As Boolean
            Dim h = frame.Part
            h.ClampSelection()
            Dim pos = h.SelStart
            h.Model.Replace(pos, h.SelLength, link.FText, If(h.Pending, h.Model.FormatAt(pos)))
            link.FStart = pos + 1
            Items.Add(link)
            h.SelStart = pos + link.FText.Length
            h.SelLength = 0
            frame.Owner?.FramesChanged()
            Return True
        End Function
    End Class

    ''' <summary>A frame with text of its own, anchored at a position of the main text.</summary>
    Public Class TextFrame
        Friend ReadOnly Part As New PartHost
        Friend Owner As TextControl
        Friend Anchor As Integer
        Private ReadOnly sel As Selection

        ''' <summary>Size in twips.</summary>
        Public Sub New(size As Size)
            Me.Size = size
            sel = New Selection(Part)
            HypertextLinks = New HypertextLinkCollection(Me)
        End Sub

        Friend ReadOnly Property Size As Size
        Public ReadOnly Property HypertextLinks As HypertextLinkCollection

        Public ReadOnly Property Selection As Selection
            Get
                Return sel
            End Get
        End Property
    End Class

    ''' <summary>The text frames of the main text.</summary>
    Public Class TextFrameCollection
        Private ReadOnly owner As TextControl
        Friend ReadOnly Items As New List(Of TextFrame)

        Friend Sub New(owner As TextControl)
            Me.owner = owner
        End Sub

        ''' <summary>Anchors the frame at textPosition.</summary>
        Public Function Add(frame As TextFrame, textPosition As Integer) As Boolean
            frame.Owner = owner
            frame.Part.Owner = owner
            frame.Part.Model.DefaultChar = owner.DefaultCharFormat
            frame.Anchor = Math.Max(0, Math.Min(textPosition, owner.Model.Length))
            Items.Add(frame)
            owner.FramesChanged()
            owner.NotifyChanged()
            Return True
        End Function
    End Class

    '---------------------------------------------------------------------------------------
    ' Settings and event arguments
    '---------------------------------------------------------------------------------------

    ''' <summary>Settings for Load. LoadSubTextParts reads the notes kept in the RTF.</summary>
    Public Class LoadSettings
        Public Property LoadDocumentBackColor As Boolean
        Public Property LoadImages As Boolean
        Public Property LoadSubTextParts As Boolean
    End Class

    ''' <summary>Settings for Save (image settings are kept; this control writes no images).</summary>
    Public Class SaveSettings
        Public Property ImageCompressionQuality As Integer
        Public Property ImageExportFilterIndex As Integer
        Public Property ImageSaveMode As ImageSaveMode
    End Class

    ''' <summary>Settings for Append (none needed).</summary>
    Public Class AppendSettings
    End Class

    Public Class HypertextLinkEventArgs
        Inherits EventArgs

        Friend Sub New(link As HypertextLink)
            HypertextLink = link
        End Sub

        Public ReadOnly Property HypertextLink As HypertextLink
    End Class

    ''' <summary>Lets the program choose (or cancel) the context menu the control shows.</summary>
    Public Class TextContextMenuEventArgs
        Inherits System.ComponentModel.CancelEventArgs

        Friend Sub New(location As ContextMenuLocation, menu As ContextMenuStrip)
            ContextMenuLocation = location
            TextContextMenu = menu
        End Sub

        Public ReadOnly Property ContextMenuLocation As ContextMenuLocation
        Public Property TextContextMenu As ContextMenuStrip
    End Class

    Public Class HeaderFooterEventArgs
        Inherits EventArgs

        Friend Sub New(hf As HeaderFooter)
            HeaderFooter = hf
        End Sub

        Public ReadOnly Property HeaderFooter As HeaderFooter
    End Class

End Namespace
