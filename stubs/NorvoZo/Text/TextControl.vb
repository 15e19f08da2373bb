' Stand-in for the outside library NorvoZo (rich-text editor), which can't be had here.
' The text control, built on the WinForms RichTextBox: the RichTextBox shows the text and takes
' the user's typing; the document itself (text, formats, paragraphs, sections, notes, frames)
' lives in a DocModel, which the control writes as RTF, HTML, PDF or Word file itself (Mono's
' RichTextBox loses characters above U+00FF in the RTF it writes). Program changes go to the
' model and are shown in the RichTextBox right after; the user's changes are read back by
' comparing the texts. Undo and redo keep states of the model.
Imports System.ComponentModel

Namespace NorvoZo

    Public Class TextControl
        Inherits RichTextBox

        ''' <summary>The main text as a text part: it reports changes to the control.</summary>
        Friend NotInheritable Class MainHost
            Inherits TextHost
            Friend Owner As TextControl

            Friend Overrides Sub BeforeEdit()
                Owner.PushUndo(False)
            End Sub
            Friend Overrides Sub AfterFormat(start As Integer, len As Integer)
                If len > 0 Then
                    Owner.QueueFormat(start, len)
                    Owner.NotifyChanged()
                Else
                    Owner.QueueSelection()
                End If
            End Sub
            Friend Overrides Sub AfterParaFormat()
                Owner.QueueParagraphs()
                Owner.NotifyChanged()
            End Sub
            Friend Overrides Sub AfterSelect()
                Owner.QueueSelection()
            End Sub
            Friend Overrides Sub SyncSelection()
                Owner.PullSelection()
            End Sub
        End Class

        Friend ReadOnly Host As New MainHost
        Private ReadOnly sel As Selection
        Friend ReadOnly SectionList As New List(Of Section)
        Private ReadOnly subParts As SubTextPartCollection
        Private ReadOnly frames As TextFrameCollection
        Private ReadOnly frameLabels As New List(Of LinkLabel)

        ' display synchronisation
        Private suppress As Integer
        Private fromUser As Boolean
        Private Enum OpKind
            Replace
            Format
            Paragraphs
        End Enum
        Private Structure DisplayOp
            Dim Kind As OpKind
            Dim Pos As Integer
            Dim Len As Integer
            Dim NewText As String
        End Structure
        Private ReadOnly ops As New List(Of DisplayOp)
        Private fullRender As Boolean = True
        ' A new or loaded document is reported as one change once it is shown and focused with a listener; one report
        ' for the documents shown together (the manuscript swallows the first change after it opens its chapters).
        Private Shared shownCount, reportedCount As Integer
        Private shownAt As Integer
        Private selPending As Boolean
        Private flushScheduled As Boolean
        Private ReadOnly fontCache As New Dictionary(Of String, Font)

        ' undo
        Private Class UndoState
            Friend Model As DocModel
            Friend Notes As List(Of Tuple(Of SubTextPart, Integer, Integer))
            Friend SectionStarts As List(Of Integer)
            Friend FrameAnchors As List(Of Integer)
            Friend SelStart As Integer
            Friend SelLength As Integer
        End Class
        Private ReadOnly undoStack As New List(Of UndoState)
        Private ReadOnly redoStack As New List(Of UndoState)
        Private undoGroup As Integer
        Private undoGroupTaken As Boolean
        Private typingEnd As Integer = -1

        ' caches
        Private crlfText As String
        Friend Version As Integer
        Private layoutCache As PageLayout
        Private layoutVersion As Integer = -1

        Public Sub New()
            MyBase.New()
            Host.Owner = Me
            sel = New Selection(Host)
            subParts = New SubTextPartCollection(Me)
            frames = New TextFrameCollection(Me)
            Sections = New SectionCollection(Me)
            SectionList.Add(New Section(Me, 0))
            Paragraphs = New ParagraphCollection(Host)
            TextChars = New TextCharCollection(Host)
            ParagraphFormat = New ParagraphFormat(Host)
            Host.Model.DefaultChar = CharFormat.FromFont(MyBase.Font)
            Host.Model.TextChangedCallback = AddressOf ModelTextChanged
            MyBase.DetectUrls = False
            MyBase.HideSelection = False
        End Sub

        Friend ReadOnly Property Model As DocModel
            Get
                Return Host.Model
            End Get
        End Property

        Friend ReadOnly Property DefaultCharFormat As CharFormat
            Get
                Return Host.Model.DefaultChar
            End Get
        End Property

        '-----------------------------------------------------------------------------------
        ' Events
        '-----------------------------------------------------------------------------------

        ''' <summary>Raised after every change of text or formatting.</summary>
        Public Event Changed As EventHandler
        Public Event TextContextMenuOpening As EventHandler(Of TextContextMenuEventArgs)
        Public Event HeaderFooterActivated As EventHandler(Of HeaderFooterEventArgs)
        Public Event HeaderFooterDeactivated As EventHandler(Of HeaderFooterEventArgs)
        Public Event HypertextLinkClicked As EventHandler(Of HypertextLinkEventArgs)

        Friend Sub NotifyChanged()
            Version += 1
            RaiseEvent Changed(Me, EventArgs.Empty)
            StatusBar?.Invalidate()
        End Sub

        '-----------------------------------------------------------------------------------
        ' Document structure
        '-----------------------------------------------------------------------------------

        Public ReadOnly Property Selection As Selection
            Get
                Return sel
            End Get
        End Property

        Public ReadOnly Property Paragraphs As ParagraphCollection
        Public ReadOnly Property Sections As SectionCollection
        Public ReadOnly Property TextChars As TextCharCollection
        ''' <summary>The document's default paragraph format (paragraphs that never set a value use it).</summary>
        Public ReadOnly Property ParagraphFormat As ParagraphFormat

        Public ReadOnly Property SubTextParts As SubTextPartCollection
            Get
                Return subParts
            End Get
        End Property

        Public ReadOnly Property TextFrames As TextFrameCollection
            Get
                Return frames
            End Get
        End Property

        ''' <summary>Headers and footers of the section the caret is in.</summary>
        Public ReadOnly Property HeadersAndFooters As HeaderFooterCollection
            Get
                Return Sections.GetItem().HeadersAndFooters
            End Get
        End Property

        Friend Function SectionAt(pos As Integer) As Section
            Dim r = SectionList(0)
            For Each s In SectionList
                If s.StartPos <= pos Then r = s
            Next
            Return r
        End Function

        Friend Function SectionEnd(s As Section) As Integer
            Dim i = SectionList.IndexOf(s)
            If i >= 0 AndAlso i + 1 < SectionList.Count Then Return SectionList(i + 1).StartPos
            Return Model.Length
        End Function

        Friend Function AddSection(kind As SectionBreakKind, pos As Integer) As Boolean
            pos = Math.Max(0, Math.Min(pos, Model.Length))
            For Each s In SectionList
                If s.StartPos = pos AndAlso pos < Model.Length Then Return False
                If s.StartPos = pos Then
                    ' at the end of the text the break takes a place of its own (an empty paragraph), so an
                    ' empty section (an empty title page) still gets its page and the new section follows it
                    Model.Replace(pos, 0, vbLf, Model.FormatAt(pos))
                    pos += 1
                    Exit For
                End If
            Next
            ' a section break inside a paragraph ends that paragraph, as a page break does
            If pos > 0 AndAlso Model.Text(pos - 1) <> vbLf AndAlso Model.Text(pos - 1) <> ChrW(12) Then
                Model.Replace(pos, 0, vbLf, Model.FormatAt(pos))
                pos += 1
            End If
            Dim ns As New Section(Me, pos) With {.BreakKind = kind}
            Dim prev = SectionAt(pos)
            ns.Format.Landscape = prev.Format.Landscape
            If (kind And SectionBreakKind.LinkPreviousPagesHeadersAndFooters) <> 0 Then
                For Each kv In prev.HeadersAndFooters.Items
                    ns.HeadersAndFooters.Add(kv.Key)
                    Dim n = ns.HeadersAndFooters.GetItem(kv.Key)
                    n.Part.Model = kv.Value.Part.Model.Clone
                    n.Part.Fields.AddRange(kv.Value.Part.Fields)
                    n.Distance = kv.Value.Distance
                Next
            End If
            Dim i = 0
            While i < SectionList.Count AndAlso SectionList(i).StartPos < pos
                i += 1
            End While
            SectionList.Insert(i, ns)
            NotifyChanged()
            Return True
        End Function

        '-----------------------------------------------------------------------------------
        ' Page settings and display options
        '-----------------------------------------------------------------------------------

        Public ReadOnly Property PageSize As New PageSize(827, 1169)
        Public ReadOnly Property PageMargins As New PageMargins(100, 100, 100, 100)
        ''' <summary>Unit of the ruler and dialogs; once set, PageSize and PageMargins are in millimetres (0, not set: hundredths of an inch).</summary>
        Public Property PageUnit As MeasuringUnit
        Public Property Landscape As Boolean
        Public Property ViewMode As ViewMode
        Public Property DialogUnit As DialogUnit
        Public Property ShowMiniToolbar As MiniToolbarButton
        Public Property CaretWidth As Integer = 1
        Public Property ControlChars As Boolean
        Public Property AllowDrag As Boolean
        Public Property IsHyphenationEnabled As Boolean
        Public Property IsLanguageDetectionEnabled As Boolean
        Public Property UserNames As String()
        Public Property VerticalRulerBar As RulerBar
        Public Property InsertionMode As InsertionMode
        Public Property AllowUndo As Boolean = True

        Private mBorder As BorderStyle = BorderStyle.FixedSingle
        Public Shadows Property BorderStyle As BorderStyle
            Get
                Return mBorder
            End Get
            Set(value As BorderStyle)
                mBorder = value
                MyBase.BorderStyle = CType(CInt(value), System.Windows.Forms.BorderStyle)
            End Set
        End Property

        Public Shadows Property ScrollBars As System.Windows.Forms.ScrollBars
            Get
                Return CType(CInt(MyBase.ScrollBars), System.Windows.Forms.ScrollBars)
            End Get
            Set(value As System.Windows.Forms.ScrollBars)
                MyBase.ScrollBars = CType(CInt(value), RichTextBoxScrollBars)
            End Set
        End Property

        Private mEditMode As EditMode = EditMode.ReadAndWrite
        Public Property EditMode As EditMode
            Get
                Return mEditMode
            End Get
            Set(value As EditMode)
                mEditMode = value
                MyBase.ReadOnly = (value <> EditMode.ReadAndWrite)
            End Set
        End Property

        Private mZoom As Integer = 100
        ''' <summary>Zoom in percent.</summary>
        Public Shadows Property ZoomFactor As Integer
            Get
                Return mZoom
            End Get
            Set(value As Integer)
                If value < 10 OrElse value > 400 Then Return
                mZoom = value
                Try
                    MyBase.ZoomFactor = value / 100.0F
                Catch ex As Exception
                End Try
            End Set
        End Property

        Public Sub Zoom(percent As Integer)
            ZoomFactor = percent
        End Sub

        Private mSpell As Boolean
        ''' <summary>Underlines the words the SpellChecker does not know.</summary>
        Public Property IsSpellCheckingEnabled As Boolean
            Get
                Return mSpell
            End Get
            Set(value As Boolean)
                mSpell = value
                Invalidate()
            End Set
        End Property

        Private mChecker As Proofing.TXSpellChecker
        Public Property SpellChecker As Proofing.TXSpellChecker
            Get
                Return mChecker
            End Get
            Set(value As Proofing.TXSpellChecker)
                If mChecker IsNot Nothing Then RemoveHandler mChecker.CheckingChanged, AddressOf CheckerChanged
                mChecker = value
                If mChecker IsNot Nothing Then AddHandler mChecker.CheckingChanged, AddressOf CheckerChanged
                Invalidate()
            End Set
        End Property

        Private Sub CheckerChanged(sender As Object, e As EventArgs)
            If IsHandleCreated Then Invalidate()
        End Sub

        Private mRuler As RulerBar
        Public Property RulerBar As RulerBar
            Get
                Return mRuler
            End Get
            Set(value As RulerBar)
                mRuler = value
                If value IsNot Nothing Then value.Editor = Me
            End Set
        End Property

        Private mStatus As StatusBar
        Public Property StatusBar As StatusBar
            Get
                Return mStatus
            End Get
            Set(value As StatusBar)
                mStatus = value
                If value IsNot Nothing Then value.Editor = Me
            End Set
        End Property

        ''' <summary>The document's default font (for text that is typed into an empty place).</summary>
        Public Shadows Property Font As Font
            Get
                Return MyBase.Font
            End Get
            Set(value As Font)
                If value Is Nothing Then Return
                Dim d = Model.DefaultChar
                Model.DefaultChar = New CharFormat(If(String.IsNullOrEmpty(value.OriginalFontName), value.Name, value.OriginalFontName), CInt(Math.Round(value.SizeInPoints * 20)), value.Bold, value.Italic,
                                                   value.Strikeout, If(value.Underline, FontUnderlineStyle.Single, FontUnderlineStyle.None),
                                                   d.ForeColor, d.BackColor)
                suppress += 1
                Try
                    MyBase.Font = value
                Finally
                    suppress -= 1
                End Try
                fullRender = True
                ScheduleFlush()
            End Set
        End Property

        ''' <summary>Colour for the text typed next at the caret.</summary>
        Public Shadows Property ForeColor As Color
            Get
                Return sel.ForeColor
            End Get
            Set(value As Color)
                If Host.SelLength = 0 Then
                    Host.Pending = If(Host.Pending, Model.FormatAt(Host.SelStart)).WithForeColor(value)
                Else
                    sel.ForeColor = value
                End If
            End Set
        End Property

        ''' <summary>Background colour for the text typed next at the caret.</summary>
        Public Property TextBackColor As Color
            Get
                Return sel.TextBackColor
            End Get
            Set(value As Color)
                If Host.SelLength = 0 Then
                    Host.Pending = If(Host.Pending, Model.FormatAt(Host.SelStart)).WithBackColor(value)
                Else
                    sel.TextBackColor = value
                End If
            End Set
        End Property

        '-----------------------------------------------------------------------------------
        ' Text, caret, pages
        '-----------------------------------------------------------------------------------

        ''' <summary>The whole text; a paragraph break reads as CR LF. Setting it replaces the document.</summary>
        Public Shadows Property Text As String
            Get
                If crlfText Is Nothing Then crlfText = Selection.ReadText(Host, 0, Model.Length)
                Return crlfText
            End Get
            Set(value As String)
                PushUndo(False)
                ClearDocument(False)
                Model.Replace(0, 0, If(value, ""), Model.DefaultChar)
                Host.SelStart = 0
                Host.SelLength = 0
                QueueSelection()
            End Set
        End Property

        ''' <summary>The caret position and its page.</summary>
        Public Property InputPosition As InputPosition
            Get
                PullSelection()
                Dim p = Host.SelStart + Host.SelLength
                Return New InputPosition(p, PageLayoutOf().PageOf(p))
            End Get
            Set(value As InputPosition)
                sel.Start = value.TextPosition
                sel.Length = 0
            End Set
        End Property

        ''' <summary>Number of pages of the document as it would be printed.</summary>
        Public ReadOnly Property Pages As Integer
            Get
                Return PageLayoutOf().Pages.Count
            End Get
        End Property

        Friend Function PageLayoutOf() As PageLayout
            If layoutCache Is Nothing OrElse layoutVersion <> Version Then
                layoutCache = PageLayout.Build(Me, New GdiMeasurer)
                layoutVersion = Version
            End If
            Return layoutCache
        End Function

        ''' <summary>Size of the page in points.</summary>
        Friend Function UnitToPoints(v As Double) As Double
            Select Case PageUnit
                Case MeasuringUnit.Centimeter, MeasuringUnit.Millimeter
                    Return v * 72.0 / 25.4
                Case Else
                    Return v * 0.72
            End Select
        End Function

        Public Shadows Sub SelectAll()
            sel.Start = 0
            sel.Length = Model.Length
        End Sub

        ''' <summary>
        ''' Finds text from position start on and selects the hit; returns its position or -1.
        ''' Without MatchCase the search ignores case. No message box is shown.
        ''' </summary>
        Public Shadows Function Find(text As String, start As Integer, options As FindOptions) As Integer
            If String.IsNullOrEmpty(text) Then Return -1
            Dim t = Model.GetText()
            Dim what = DocModel.NormalizeBreaks(text)
            If start < 0 Then start = 0
            Dim cmp = If((options And FindOptions.MatchCase) <> 0, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            Dim p = start
            Do While p <= t.Length - what.Length
                Dim hit = t.IndexOf(what, p, cmp)
                If hit < 0 Then Return -1
                If (options And FindOptions.WholeWord) <> 0 Then
                    Dim beforeOk = hit = 0 OrElse Not Char.IsLetterOrDigit(t(hit - 1))
                    Dim afterOk = hit + what.Length >= t.Length OrElse Not Char.IsLetterOrDigit(t(hit + what.Length))
                    If Not (beforeOk AndAlso afterOk) Then
                        p = hit + 1
                        Continue Do
                    End If
                End If
                sel.Start = hit
                sel.Length = what.Length
                Return hit
            Loop
            Return -1
        End Function

        '-----------------------------------------------------------------------------------
        ' Load, save, append
        '-----------------------------------------------------------------------------------

        Friend Sub ClearDocument(resetSections As Boolean)
            Model.Clear()
            subParts.Items.Clear()
            frames.Items.Clear()
            If resetSections Then
                SectionList.Clear()
                SectionList.Add(New Section(Me, 0))
            Else
                While SectionList.Count > 1
                    SectionList.RemoveAt(SectionList.Count - 1)
                End While
            End If
            Host.SelStart = 0
            Host.SelLength = 0
            Host.Pending = Nothing
            FramesChanged()
        End Sub

        ''' <summary>Empties the document (text, notes, frames, sections, headers and footers).</summary>
        Public Sub ResetContents()
            ClearDocument(True)
            undoStack.Clear()
            redoStack.Clear()
            fullRender = True
            ScheduleFlush()
        End Sub

        ''' <summary>Loads a document from a string (RTF or plain text).</summary>
        Public Sub Load(data As String, type As StringStreamType, settings As LoadSettings)
            PushUndo(False)
            ClearDocument(False)
            If type = StringStreamType.RichTextFormat Then
                RtfReader.Read(If(data, ""), Me, settings, False)
            Else
                Model.Replace(0, 0, If(data, ""), Model.DefaultChar)
            End If
            AfterLoad()
        End Sub

        ''' <summary>Loads a document from a file (RTF; other types are read as plain text).</summary>
        Public Sub Load(path As String, type As StreamType, settings As LoadSettings)
            Dim bytes = File.ReadAllBytes(path)
            PushUndo(False)
            ClearDocument(False)
            If type = StreamType.RichTextFormat Then
                RtfReader.Read(Encoding.GetEncoding(28591).GetString(bytes), Me, settings, False)
            Else
                Model.Replace(0, 0, Encoding.UTF8.GetString(bytes), Model.DefaultChar)
            End If
            AfterLoad()
        End Sub

        Private Sub AfterLoad()
            Host.SelStart = 0
            Host.SelLength = 0
            fullRender = True
            FramesChanged()
            ScheduleFlush()
            NotifyChanged()
            shownCount += 1
            shownAt = shownCount
        End Sub

        ''' <summary>Appends text (plain or RTF) at the end; the caret goes to the end.</summary>
        Public Sub Append(data As String, type As StringStreamType, settings As AppendSettings)
            PushUndo(False)
            If type = StringStreamType.RichTextFormat Then
                RtfReader.Read(If(data, ""), Me, Nothing, True)
            Else
                Model.Replace(Model.Length, 0, If(data, ""), Model.FormatAt(Model.Length))
            End If
            Host.SelStart = Model.Length
            Host.SelLength = 0
            QueueSelection()
        End Sub

        ''' <summary>Writes the document as RTF into a string.</summary>
        Public Sub Save(ByRef target As String, type As StringStreamType)
            If type = StringStreamType.RichTextFormat Then
                target = RtfWriter.Write(Me, Model, True)
            Else
                target = Text
            End If
        End Sub

        ''' <summary>Writes the document to a file.</summary>
        Public Sub Save(path As String, type As StreamType)
            DocumentWriter.SaveDocument(Me, path, type)
        End Sub

        Public Sub Save(path As String, type As StreamType, settings As SaveSettings)
            DocumentWriter.SaveDocument(Me, path, type)
        End Sub

        ''' <summary>Prints the whole document (or the pages chosen) with the document's settings.</summary>
        Public Shadows Sub Print(document As System.Drawing.Printing.PrintDocument)
            DocumentWriter.Print(Me, document)
        End Sub

        '-----------------------------------------------------------------------------------
        ' Model changes: anchors, caches, display
        '-----------------------------------------------------------------------------------

        Private Sub ModelTextChanged(pos As Integer, removed As Integer, inserted As Integer)
            crlfText = Nothing
            Dim delta = inserted - removed
            ' notes, sections and frames move with the text
            For Each stp In subParts.Items.ToArray
                Dim s = stp.PStart, e = stp.PStart + stp.PLength
                s = MovePos(s, pos, removed, inserted, False)
                e = MovePos(e, pos, removed, inserted, True)
                stp.PStart = s
                stp.PLength = Math.Max(0, e - s)
            Next
            ' text inserted where a section starts goes into that section
            For i = 1 To SectionList.Count - 1
                SectionList(i).StartPos = MovePos(SectionList(i).StartPos, pos, removed, inserted, removed = 0)
            Next
            For Each f In frames.Items
                f.Anchor = MovePos(f.Anchor, pos, removed, inserted, False)
            Next
            If Not fromUser Then
                ops.Add(New DisplayOp With {.Kind = OpKind.Replace, .Pos = pos, .Len = removed, .NewText = Model.Text.ToString(pos, inserted)})
                ScheduleFlush()
                MyBase.OnTextChanged(EventArgs.Empty)
            End If
            NotifyChanged()
        End Sub

        Private Shared Function MovePos(p As Integer, pos As Integer, removed As Integer, inserted As Integer, isEnd As Boolean) As Integer
            If p < pos OrElse (p = pos AndAlso isEnd AndAlso removed = 0) Then Return p
            If p >= pos + removed Then Return p + inserted - removed
            Return pos
        End Function

        Friend Sub QueueFormat(start As Integer, len As Integer)
            ops.Add(New DisplayOp With {.Kind = OpKind.Format, .Pos = start, .Len = len})
            ScheduleFlush()
        End Sub

        Friend Sub QueueParagraphs()
            ops.Add(New DisplayOp With {.Kind = OpKind.Paragraphs})
            ScheduleFlush()
        End Sub

        Friend Sub QueueSelection()
            selPending = True
            ScheduleFlush()
        End Sub

        Private Sub ScheduleFlush()
            If flushScheduled OrElse Not IsHandleCreated Then Return
            flushScheduled = True
            Try
                BeginInvoke(New MethodInvoker(AddressOf Flush))
            Catch ex As Exception
                flushScheduled = False
            End Try
        End Sub

        ''' <summary>Brings the RichTextBox in line with the model.</summary>
        Friend Sub Flush()
            flushScheduled = False
            If Not IsHandleCreated Then Return
            If Not fullRender AndAlso ops.Count = 0 AndAlso Not selPending Then Return
            suppress += 1
            Try
                If fullRender OrElse ops.Count > 200 Then
                    RenderAll()
                Else
                    For Each op In ops
                        Select Case op.Kind
                            Case OpKind.Replace
                                MyBase.Select(op.Pos, op.Len)
                                MyBase.SelectedText = op.NewText.Replace(ChrW(12), vbLf)
                                ApplyFormats(op.Pos, op.NewText.Length)
                                ApplyAlignments(op.Pos, op.NewText.Length)
                            Case OpKind.Format
                                ApplyFormats(op.Pos, op.Len)
                            Case OpKind.Paragraphs
                                ApplyAlignments(0, Model.Length)
                        End Select
                    Next
                    If MyBase.Text <> Model.GetText().Replace(ChrW(12), vbLf) Then RenderAll()
                End If
                ops.Clear()
                fullRender = False
                Dim s = Host.SelStart, l = Host.SelLength
                Model.Clamp(s, l)
                MyBase.Select(s, l)
                selPending = False
                PlaceFrameLabels()
            Finally
                suppress -= 1
            End Try
            StatusBar?.Invalidate()
            ReportShown()
        End Sub

        Private Sub ReportShown()
            If shownAt <= reportedCount OrElse fullRender OrElse ChangedEvent Is Nothing Then Return
            reportedCount = shownCount
            NotifyChanged()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            ReportShown()
        End Sub

        Private Sub RenderAll()
            ' a page break is shown as a line break (Mono's RichTextBox ends a line only there)
            MyBase.Text = Model.GetText().Replace(ChrW(12), vbLf)
            ApplyFormats(0, Model.Length)
            ApplyAlignments(0, Model.Length)
        End Sub

        Private Function FontFor(f As CharFormat) As Font
            Dim key = f.FontName & "|" & f.Size & "|" & CInt(f.Style)
            Dim r As Font = Nothing
            If Not fontCache.TryGetValue(key, r) Then
                Try
                    r = New Font(f.FontName, f.Size / 20.0F, f.Style)
                Catch ex As Exception
                    r = New Font(FontFamily.GenericSansSerif, f.Size / 20.0F, f.Style)
                End Try
                fontCache(key) = r
            End If
            Return r
        End Function

        Private Sub ApplyFormats(start As Integer, len As Integer)
            For Each run In Model.Runs(start, len)
                ' a run's closing break is left out: Mono's RichTextBox fails on a selection that ends at the start of a line
                Dim last = Model.Text(run.Item1 + run.Item2 - 1)
                MyBase.Select(run.Item1, run.Item2 - If(last = vbLf OrElse last = ChrW(12), 1, 0))
                Dim f = run.Item3
                MyBase.SelectionFont = FontFor(f)
                MyBase.SelectionColor = f.ForeColor
                Try
                    MyBase.SelectionBackColor = If(f.HasBack, f.BackColor, MyBase.BackColor)
                Catch ex As Exception
                End Try
            Next
        End Sub

        Private Sub ApplyAlignments(start As Integer, len As Integer)
            Dim starts = Model.ParaStarts()
            For i = 0 To starts.Count - 1
                Dim ps = starts(i)
                Dim pe = If(i + 1 < starts.Count, starts(i + 1) - 1, Model.Length)
                If pe < start OrElse ps > start + len Then Continue For
                Dim a = Model.ParaEffective(i).Alignment.Value
                Try
                    MyBase.Select(ps, 0)
                    MyBase.SelectionAlignment = If(a = HorizontalAlignment.Justify, System.Windows.Forms.HorizontalAlignment.Left,
                                                   CType(CInt(a), System.Windows.Forms.HorizontalAlignment))
                Catch ex As Exception
                End Try
            Next
        End Sub

        ''' <summary>Takes the user's caret into the model, unless the program's selection is still to be shown.</summary>
        Friend Sub PullSelection()
            If suppress > 0 OrElse selPending OrElse ops.Count > 0 OrElse fullRender OrElse Not IsHandleCreated Then Return
            Dim s = MyBase.SelectionStart, l = MyBase.SelectionLength
            If s <> Host.SelStart OrElse l <> Host.SelLength Then
                Host.SelStart = s
                Host.SelLength = l
                Host.ClampSelection()
                Host.InsertAnchor = -1
                Host.Pending = Nothing
            End If
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            fullRender = True
            shownCount += 1
            shownAt = shownCount
            ScheduleFlush()
        End Sub

        Protected Overrides Sub OnSelectionChanged(e As EventArgs)
            If suppress > 0 Then Return
            PullSelection()
            MyBase.OnSelectionChanged(e)
            StatusBar?.Invalidate()
        End Sub

        ''' <summary>The user changed the text: the difference goes into the model.</summary>
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If suppress > 0 Then Return
            Dim nt = MyBase.Text
            Dim ot = Model.GetText().Replace(ChrW(12), vbLf)
            If nt = ot Then Return
            Dim p = 0
            Dim lim = Math.Min(nt.Length, ot.Length)
            While p < lim AndAlso nt(p) = ot(p)
                p += 1
            End While
            Dim q = 0
            While q < lim - p AndAlso nt(nt.Length - 1 - q) = ot(ot.Length - 1 - q)
                q += 1
            End While
            Dim removed = ot.Length - p - q
            Dim ins = nt.Substring(p, nt.Length - p - q)
            ' typing goes into one undo step until a space or a break
            Dim typing = removed <= 1 AndAlso ins.Length <= 1
            If Not (typing AndAlso p = typingEnd AndAlso ins <> " " AndAlso ins <> vbLf) Then PushUndo(True)
            Dim f = If(Host.Pending IsNot Nothing AndAlso Host.SelStart = p, Host.Pending, Model.FormatAt(p))
            Dim prev = Model.FormatAt(p)
            fromUser = True
            Try
                Model.Replace(p, removed, ins, f)
            Finally
                fromUser = False
            End Try
            typingEnd = If(typing, p + ins.Length, -1)
            If ins.Length > 1 OrElse (ins.Length = 1 AndAlso Not f.Equals(prev)) OrElse ins.Contains(vbLf) Then
                QueueFormat(p, ins.Length)
                QueueParagraphs()
            End If
            Host.SelStart = MyBase.SelectionStart
            Host.SelLength = MyBase.SelectionLength
            Host.ClampSelection()
            Host.InsertAnchor = -1
            If ins.Length > 0 Then Host.Pending = Nothing
            PlaceFrameLabels()
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            Flush()
            MyBase.OnKeyDown(e)
            ' Mono's own paste loses umlauts and line breaks: the clipboard text goes in as one undo step
            If e.KeyData = (Keys.Control Or Keys.V) AndAlso Not e.Handled AndAlso Clipboard.ContainsText Then
                Selection.Text = Clipboard.GetText
                e.Handled = True
            End If
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            Flush()
            MyBase.OnKeyPress(e)
            ' overwrite mode: a typed character replaces the one after the caret
            If Not e.Handled AndAlso InsertionMode = InsertionMode.Overwrite AndAlso Not Char.IsControl(e.KeyChar) AndAlso
               MyBase.SelectionLength = 0 Then
                Dim p = MyBase.SelectionStart
                If p < Model.Length AndAlso Model.Text(p) <> vbLf Then
                    suppress += 1
                    MyBase.Select(p, 1)
                    suppress -= 1
                End If
            End If
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            If keyData = (Keys.Control Or Keys.Z) Then
                Undo()
                Return True
            End If
            If keyData = (Keys.Control Or Keys.Y) Then
                Redo()
                Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Flush()
            If e.Button = MouseButtons.Right Then Focus()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnVScroll(e As EventArgs)
            MyBase.OnVScroll(e)
            PlaceFrameLabels()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            PlaceFrameLabels()
        End Sub

        '-----------------------------------------------------------------------------------
        ' Undo
        '-----------------------------------------------------------------------------------

        Private Function Snapshot() As UndoState
            Return New UndoState With {
                .Model = Model.Clone,
                .Notes = subParts.Items.Select(Function(s) Tuple.Create(s, s.PStart, s.PLength)).ToList,
                .SectionStarts = SectionList.Select(Function(s) s.StartPos).ToList,
                .FrameAnchors = frames.Items.Select(Function(f) f.Anchor).ToList,
                .SelStart = Host.SelStart,
                .SelLength = Host.SelLength}
        End Function

        Private Sub Restore(st As UndoState)
            Dim m = st.Model.Clone
            m.TextChangedCallback = AddressOf ModelTextChanged
            Host.Model = m
            subParts.Items.Clear()
            For Each n In st.Notes
                n.Item1.PStart = n.Item2
                n.Item1.PLength = n.Item3
                subParts.Items.Add(n.Item1)
            Next
            For i = 0 To Math.Min(SectionList.Count, st.SectionStarts.Count) - 1
                SectionList(i).StartPos = st.SectionStarts(i)
            Next
            For i = 0 To Math.Min(frames.Items.Count, st.FrameAnchors.Count) - 1
                frames.Items(i).Anchor = st.FrameAnchors(i)
            Next
            Host.SelStart = st.SelStart
            Host.SelLength = st.SelLength
            Host.ClampSelection()
            Host.InsertAnchor = -1
            Host.Pending = Nothing
            crlfText = Nothing
            ops.Clear()
            fullRender = True
            typingEnd = -1
            ScheduleFlush()
            MyBase.OnTextChanged(EventArgs.Empty)
            NotifyChanged()
        End Sub

        Friend Sub PushUndo(user As Boolean)
            If Not user Then typingEnd = -1
            If Not AllowUndo Then Return
            If undoGroup > 0 Then
                If undoGroupTaken Then Return
                undoGroupTaken = True
            End If
            undoStack.Add(Snapshot())
            If undoStack.Count > 100 Then undoStack.RemoveAt(0)
            redoStack.Clear()
        End Sub

        ''' <summary>Opens an undo group: the changes up to EndUndoAction are undone together.</summary>
        Public Sub BeginUndoAction(name As String)
            If undoGroup = 0 Then undoGroupTaken = False
            undoGroup += 1
        End Sub

        Public Sub EndUndoAction()
            If undoGroup > 0 Then undoGroup -= 1
        End Sub

        Public Shadows Sub Undo()
            Flush()
            If undoStack.Count = 0 Then Return
            redoStack.Add(Snapshot())
            Dim st = undoStack(undoStack.Count - 1)
            undoStack.RemoveAt(undoStack.Count - 1)
            Restore(st)
        End Sub

        Public Shadows Sub Redo()
            Flush()
            If redoStack.Count = 0 Then Return
            undoStack.Add(Snapshot())
            Dim st = redoStack(redoStack.Count - 1)
            redoStack.RemoveAt(redoStack.Count - 1)
            Restore(st)
        End Sub

        '-----------------------------------------------------------------------------------
        ' Text frames (shown as links over the text)
        '-----------------------------------------------------------------------------------

        Friend Sub FramesChanged()
            For Each l In frameLabels
                Controls.Remove(l)
                l.Dispose()
            Next
            frameLabels.Clear()
            For Each f In frames.Items
                Dim lbl As New LinkLabel With {.AutoSize = True, .Tag = f, .BackColor = Color.Transparent,
                                               .Text = Selection.ReadText(f.Part, 0, f.Part.Model.Length)}
                AddHandler lbl.LinkClicked, AddressOf FrameLinkClicked
                AddHandler lbl.MouseUp, AddressOf FrameMouseUp
                frameLabels.Add(lbl)
                Controls.Add(lbl)
            Next
            PlaceFrameLabels()
        End Sub

        Private Sub PlaceFrameLabels()
            If frameLabels.Count = 0 OrElse Not IsHandleCreated Then Return
            For Each lbl In frameLabels
                Dim f = DirectCast(lbl.Tag, TextFrame)
                lbl.Text = Selection.ReadText(f.Part, 0, f.Part.Model.Length)
                Try
                    Dim pt = GetPositionFromCharIndex(Math.Min(f.Anchor, Math.Max(0, MyBase.TextLength - 1)))
                    If f.Anchor >= MyBase.TextLength AndAlso MyBase.TextLength > 0 Then pt.Y += Font.Height
                    lbl.Location = New Point(Math.Max(2, pt.X), pt.Y)
                Catch ex As Exception
                End Try
            Next
        End Sub

        Private Sub FrameLinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
            Dim f = DirectCast(DirectCast(sender, LinkLabel).Tag, TextFrame)
            If f.HypertextLinks.Items.Count > 0 Then
                RaiseEvent HypertextLinkClicked(Me, New HypertextLinkEventArgs(f.HypertextLinks.Items(0)))
            End If
        End Sub

        Private Sub FrameMouseUp(sender As Object, e As MouseEventArgs)
            If e.Button = MouseButtons.Right Then
                ShowContextMenu(ContextMenuLocation.TextFrame, PointToClient(DirectCast(sender, Control).PointToScreen(e.Location)))
            End If
        End Sub

        '-----------------------------------------------------------------------------------
        ' Context menu and spell checking
        '-----------------------------------------------------------------------------------

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If e.Button <> MouseButtons.Right Then Return
            If IsSpellCheckingEnabled AndAlso SpellChecker IsNot Nothing Then
                Dim idx = GetCharIndexFromPosition(e.Location)
                Dim w = WordAt(idx)
                If w IsNot Nothing AndAlso SpellChecker.IsMisspelled(Model.GetText(w.Item1, w.Item2), Model.GetText(), w.Item1) Then
                    ShowSpellingMenu(w.Item1, w.Item2, e.Location)
                    Return
                End If
            End If
            ShowContextMenu(ContextMenuLocation.TextArea, e.Location)
        End Sub

        Private Sub ShowContextMenu(location As ContextMenuLocation, pt As Point)
            Dim args As New TextContextMenuEventArgs(location, ContextMenuStrip)
            RaiseEvent TextContextMenuOpening(Me, args)
            If Not args.Cancel AndAlso args.TextContextMenu IsNot Nothing Then args.TextContextMenu.Show(Me, pt)
        End Sub

        ''' <summary>The word (start, length) at a position, or Nothing.</summary>
        Private Function WordAt(idx As Integer) As Tuple(Of Integer, Integer)
            Dim t = Model.Text
            If idx < 0 OrElse idx >= t.Length OrElse Not Proofing.TXSpellChecker.IsWordChar(t(idx)) Then Return Nothing
            Dim s = idx, e = idx
            While s > 0 AndAlso Proofing.TXSpellChecker.IsWordChar(t(s - 1))
                s -= 1
            End While
            While e < t.Length AndAlso Proofing.TXSpellChecker.IsWordChar(t(e))
                e += 1
            End While
            Return Tuple.Create(s, e - s)
        End Function

        Private Sub ShowSpellingMenu(start As Integer, len As Integer, pt As Point)
            Dim word = Model.GetText(start, len)
            Dim cm As New ContextMenuStrip
            For Each s In SpellChecker.Suggest(word).Take(8)
                Dim sug = s
                cm.Items.Add(sug, Nothing, Sub()
                                               sel.Start = start
                                               sel.Length = len
                                               sel.Text = sug
                                           End Sub)
            Next
            If cm.Items.Count = 0 Then cm.Items.Add("(keine Vorschläge)").Enabled = False
            cm.Items.Add(New ToolStripSeparator)
            cm.Items.Add("Zum Wörterbuch hinzufügen", Nothing, Sub() SpellChecker.AddToUserDictionary(word))
            cm.Items.Add("Ignorieren", Nothing, Sub() SpellChecker.IgnoreWordForSession(word))
            cm.Show(Me, pt)
        End Sub

        Protected Overrides Sub WndProc(ByRef m As Message)
            MyBase.WndProc(m)
            If m.Msg = &HF AndAlso suppress = 0 Then
                Try
                    DrawBackColors()
                Catch ex As Exception
                End Try
            End If
            If m.Msg = &HF AndAlso IsSpellCheckingEnabled AndAlso SpellChecker IsNot Nothing AndAlso suppress = 0 Then
                Try
                    DrawSpellingMarks()
                Catch ex As Exception
                End Try
            End If
        End Sub

        ''' <summary>Text backgrounds (TextBackColor): Mono's RichTextBox keeps but does not paint them, so they are painted here, with the characters on top.</summary>
        Private Sub DrawBackColors()
            If ops.Count > 0 OrElse fullRender OrElse MyBase.TextLength = 0 Then Return
            Dim first = GetCharIndexFromPosition(New Point(0, 0))
            Dim last = Math.Min(GetCharIndexFromPosition(New Point(ClientSize.Width, ClientSize.Height)), Model.Length - 1)
            Dim t = Model.GetText()
            Using g = CreateGraphics()
                For Each run In Model.Runs(first, last - first + 1)
                    If Not run.Item3.HasBack Then Continue For
                    Using br As New SolidBrush(run.Item3.BackColor)
                        For i = run.Item1 To run.Item1 + run.Item2 - 1
                            If i >= t.Length OrElse t(i) = vbLf OrElse t(i) = vbCr Then Continue For
                            Dim p1 = GetPositionFromCharIndex(i)
                            Dim p2 = GetPositionFromCharIndex(i + 1)
                            Dim fnt = FontFor(run.Item3)
                            Dim w = If(p2.Y = p1.Y AndAlso p2.X > p1.X, p2.X - p1.X, TextRenderer.MeasureText(t(i).ToString, fnt, Size.Empty, TextFormatFlags.NoPadding).Width)
                            g.FillRectangle(br, p1.X, p1.Y, w, fnt.Height)
                            TextRenderer.DrawText(g, t(i).ToString, fnt, p1, run.Item3.ForeColor, TextFormatFlags.NoPadding)
                        Next
                    End Using
                Next
            End Using
        End Sub

        ''' <summary>Red wavy lines under the unknown words in the visible part of the text.</summary>
        Private Sub DrawSpellingMarks()
            If ops.Count > 0 OrElse fullRender OrElse MyBase.TextLength = 0 Then Return
            Dim first = GetCharIndexFromPosition(New Point(0, 0))
            Dim last = GetCharIndexFromPosition(New Point(ClientSize.Width, ClientSize.Height))
            Dim t = Model.GetText()
            If last >= t.Length Then last = t.Length - 1
            Using g = CreateGraphics(), pen As New Pen(Color.Red)
                For Each w In SpellChecker.FindErrors(t, first, last - first + 1)
                    Dim p1 = GetPositionFromCharIndex(w.Item1)
                    Dim p2 = GetPositionFromCharIndex(w.Item1 + w.Item2 - 1)
                    If p1.Y <> p2.Y Then Continue For
                    Dim fh = FontFor(Model.Fmt(w.Item1)).Height
                    Dim cw = TextRenderer.MeasureText(t(w.Item1 + w.Item2 - 1).ToString, FontFor(Model.Fmt(w.Item1)), Size.Empty, TextFormatFlags.NoPadding).Width
                    Dim y = p1.Y + fh - 1
                    Dim x = p1.X
                    Dim up = False
                    While x < p2.X + cw
                        g.DrawLine(pen, x, y + If(up, 0, 2), x + 2, y + If(up, 2, 0))
                        x += 2
                        up = Not up
                    End While
                Next
            End Using
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                For Each f In fontCache.Values
                    f.Dispose()
                Next
                fontCache.Clear()
            End If
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
