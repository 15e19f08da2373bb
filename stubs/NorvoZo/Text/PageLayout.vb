' Stand-in for the outside library NorvoZo (rich-text editor), which can't be had here.
' Page layout of a document: lines broken by measured words, paragraph indents, distances, line
' spacing and alignment, page breaks, sections (odd-page breaks), headers and footers with their
' page numbers. It gives the page count and the page of a text position, and the PDF and the
' printout are drawn from it.
Namespace NorvoZo

    ''' <summary>Measures text for the layout (in points).</summary>
    Friend MustInherit Class Measurer
        Friend MustOverride Function Width(text As String, f As CharFormat) As Double
        Friend MustOverride Function LineHeight(f As CharFormat) As Double
    End Class

    ''' <summary>Measures with GDI+ (page count, printing).</summary>
    Friend NotInheritable Class GdiMeasurer
        Inherits Measurer
        Private Shared ReadOnly bmp As New Bitmap(1, 1)
        Private Shared ReadOnly g As Graphics = CreateG()
        Private Shared ReadOnly fonts As New Dictionary(Of String, Font)
        Private Shared ReadOnly widths As New Dictionary(Of String, Double)
        Private Shared ReadOnly fmtFlags As StringFormat = CreateFormat()

        Private Shared Function CreateG() As Graphics
            Dim r = Graphics.FromImage(bmp)
            r.PageUnit = GraphicsUnit.Point
            Return r
        End Function

        Private Shared Function CreateFormat() As StringFormat
            Dim f = CType(StringFormat.GenericTypographic.Clone, StringFormat)
            f.FormatFlags = f.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
            Return f
        End Function

        Friend Shared Function FontOf(f As CharFormat) As Font
            Dim key = f.FontName & "|" & f.Size & "|" & CInt(f.Style)
            Dim r As Font = Nothing
            SyncLock fonts
                If Not fonts.TryGetValue(key, r) Then
                    ' sizes in the page's own unit (points): Mono's GDI+ draws a Point font a third larger on a page in points
                    Try
                        r = New Font(f.FontName, f.Size / 20.0F, f.Style, GraphicsUnit.World)
                    Catch ex As Exception
                        r = New Font(FontFamily.GenericSansSerif, f.Size / 20.0F, f.Style, GraphicsUnit.World)
                    End Try
                    fonts(key) = r
                End If
            End SyncLock
            Return r
        End Function

        Friend Overrides Function Width(text As String, f As CharFormat) As Double
            Dim key = f.FontName & "|" & f.Size & "|" & CInt(f.Style) & "|" & text
            Dim w As Double
            SyncLock widths
                If widths.TryGetValue(key, w) Then Return w
                w = g.MeasureString(text, FontOf(f), PointF.Empty, fmtFlags).Width
                If widths.Count > 200000 Then widths.Clear()
                widths(key) = w
            End SyncLock
            Return w
        End Function

        Friend Overrides Function LineHeight(f As CharFormat) As Double
            Dim r = FontOf(f)
            Return r.Size * r.FontFamily.GetLineSpacing(r.Style) / r.FontFamily.GetEmHeight(r.Style)
        End Function
    End Class

    ''' <summary>A piece of text on a line.</summary>
    Friend NotInheritable Class Fragment
        Friend Text As String
        Friend Format As CharFormat
        Friend X As Double
        Friend Width As Double
    End Class

    Friend NotInheritable Class LayoutLine
        Friend Y As Double
        Friend Height As Double
        Friend TextHeight As Double
        Friend ReadOnly Fragments As New List(Of Fragment)
    End Class

    Friend NotInheritable Class LayoutPage
        Friend ReadOnly Lines As New List(Of LayoutLine)
        Friend FirstPos As Integer
        Friend Section As Section
        Friend IndexInSection As Integer
        Friend Width, Height As Double
        Friend MarginLeft, MarginTop, MarginRight, MarginBottom As Double
    End Class

    Friend NotInheritable Class PageLayout
        Friend ReadOnly Pages As New List(Of LayoutPage)
        Private ReadOnly measure As Measurer

        Private Sub New(m As Measurer)
            measure = m
        End Sub

        Friend Function PageOf(pos As Integer) As Integer
            Dim r = 1
            For i = 0 To Pages.Count - 1
                If Pages(i).FirstPos <= pos Then r = i + 1
            Next
            Return r
        End Function

        ''' <summary>Lays out the main text of a control.</summary>
        Friend Shared Function Build(tc As TextControl, m As Measurer) As PageLayout
            Return Build(tc, tc.Model, m, 0)
        End Function

        ''' <summary>Lays out a model (the main text from basePos on, or a part of it) with the control's page settings.</summary>
        Friend Shared Function Build(tc As TextControl, model As DocModel, m As Measurer, basePos As Integer) As PageLayout
            Dim pl As New PageLayout(m)
            Dim pw = tc.UnitToPoints(tc.PageSize.Width)
            Dim ph = tc.UnitToPoints(tc.PageSize.Height)
            If tc.Landscape Then
                Dim t = pw : pw = ph : ph = t
            End If
            If pw < 72 Then pw = 595
            If ph < 72 Then ph = 842
            Dim starts = model.ParaStarts()
            Dim page As LayoutPage = Nothing
            Dim y As Double = 0
            Dim curSection As Section = Nothing

            Dim newPage = Sub(sec As Section, firstPos As Integer)
                              Dim mg = If(sec.Format.PageMargins.SetAt > tc.PageMargins.SetAt, sec.Format.PageMargins, tc.PageMargins)
                              page = New LayoutPage With {.FirstPos = firstPos, .Section = sec, .Width = pw, .Height = ph,
                                  .MarginLeft = tc.UnitToPoints(mg.Left), .MarginRight = tc.UnitToPoints(mg.Right),
                                  .MarginTop = tc.UnitToPoints(mg.Top), .MarginBottom = tc.UnitToPoints(mg.Bottom)}
                              If page.MarginLeft + page.MarginRight > pw - 36 Then page.MarginLeft = 36 : page.MarginRight = 36
                              If page.MarginTop + page.MarginBottom > ph - 36 Then page.MarginTop = 36 : page.MarginBottom = 36
                              page.IndexInSection = If(pl.Pages.Count > 0 AndAlso pl.Pages(pl.Pages.Count - 1).Section Is sec,
                                                       pl.Pages(pl.Pages.Count - 1).IndexInSection + 1, 1)
                              pl.Pages.Add(page)
                              y = page.MarginTop
                              ' a header that needs more room than the top margin pushes the text down
                              Dim hdr = HeaderFooterFor(page, pl.Pages.Count, False)
                              If hdr IsNot Nothing Then y = Math.Max(y, Math.Max(hdr.Distance / 20.0, 18) + pl.HeaderFooterLines(hdr, page, 1).Sum(Function(l) l.Height))
                          End Sub

            For i = 0 To starts.Count - 1
                Dim ps = starts(i)
                Dim pe = If(i + 1 < starts.Count, starts(i + 1) - 1, model.Length)
                Dim sec = tc.SectionAt(basePos + ps)
                If page Is Nothing Then
                    curSection = sec
                    newPage(sec, basePos + ps)
                ElseIf sec IsNot curSection Then
                    ' an odd-page break leaves an empty page, which belongs to the section before
                    If (sec.BreakKind And SectionBreakKind.OddPageSectionBreak) <> 0 AndAlso (pl.Pages.Count + 1) Mod 2 = 0 Then
                        newPage(curSection, basePos + ps)
                    End If
                    curSection = sec
                    newPage(sec, basePos + ps)
                End If
                Dim pd = model.ParaEffective(i)
                y += pd.TopDistance.Value / 20.0
                Dim lines = pl.BreakLines(model, ps, pe, pd, page.Width - page.MarginLeft - page.MarginRight)
                For li = 0 To lines.Count - 1
                    Dim ln = lines(li)
                    If y + ln.TextHeight > page.Height - page.MarginBottom AndAlso page.Lines.Count > 0 Then
                        newPage(sec, basePos + ps)
                    End If
                    ln.Y = y
                    For Each fr In ln.Fragments
                        fr.X += page.MarginLeft
                    Next
                    page.Lines.Add(ln)
                    y += ln.Height
                Next
                y += pd.BottomDistance.Value / 20.0
                If pe < model.Length AndAlso model.Text(pe) = ChrW(12) Then newPage(sec, basePos + pe + 1)
            Next
            If pl.Pages.Count = 0 Then newPage(tc.SectionList(0), 0)
            Return pl
        End Function

        ''' <summary>Breaks one paragraph into lines.</summary>
        Friend Function BreakLines(model As DocModel, ps As Integer, pe As Integer, pd As ParaData, width As Double) As List(Of LayoutLine)
            Dim result As New List(Of LayoutLine)
            ' tokens: words and spaces with their formats
            Dim tokens As New List(Of Fragment)
            For Each run In model.Runs(ps, pe - ps)
                Dim t = model.Text.ToString(run.Item1, run.Item2)
                Dim k = 0
                While k < t.Length
                    Dim c = t(k)
                    Dim j = k + 1
                    If c = " "c OrElse c = vbTab Then
                        tokens.Add(New Fragment With {.Text = If(c = vbTab, "    ", " "), .Format = run.Item3})
                        k = j
                        Continue While
                    End If
                    While j < t.Length AndAlso t(j) <> " "c AndAlso t(j) <> vbTab
                        j += 1
                    End While
                    tokens.Add(New Fragment With {.Text = t.Substring(k, j - k), .Format = run.Item3})
                    k = j
                End While
            Next
            Dim first = True
            Dim line As LayoutLine = Nothing
            Dim x As Double = 0
            Dim indent As Double = 0
            Dim spacing = pd.LineSpacing.Value / 100.0
            Dim emptyFmt = If(pe > ps, model.Fmt(ps), model.FormatAt(ps))

            Dim finish = Sub(isLast As Boolean)
                             If line Is Nothing Then Return
                             ' trailing spaces do not count
                             While line.Fragments.Count > 0 AndAlso line.Fragments(line.Fragments.Count - 1).Text.Trim = ""
                                 line.Fragments.RemoveAt(line.Fragments.Count - 1)
                             End While
                             Dim th As Double = 0
                             For Each fr In line.Fragments
                                 th = Math.Max(th, measure.LineHeight(fr.Format))
                             Next
                             If th = 0 Then th = measure.LineHeight(emptyFmt)
                             line.TextHeight = th
                             line.Height = th * spacing
                             Dim used = If(line.Fragments.Count > 0, line.Fragments.Last.X + line.Fragments.Last.Width, indent)
                             Dim free = width - used
                             If free > 0 Then
                                 Select Case pd.Alignment.Value
                                     Case HorizontalAlignment.Right
                                         For Each fr In line.Fragments : fr.X += free : Next
                                     Case HorizontalAlignment.Center
                                         For Each fr In line.Fragments : fr.X += free / 2 : Next
                                     Case HorizontalAlignment.Justify
                                         If Not isLast Then
                                             Dim gaps = line.Fragments.Where(Function(f) f.Text.Trim = "").Count
                                             If gaps > 0 Then
                                                 Dim add = free / gaps, shift As Double = 0
                                                 For Each fr In line.Fragments
                                                     fr.X += shift
                                                     If fr.Text.Trim = "" Then shift += add
                                                 Next
                                             End If
                                         End If
                                 End Select
                             End If
                             result.Add(line)
                             line = Nothing
                         End Sub

            Dim startLine = Sub()
                                line = New LayoutLine
                                indent = If(first, pd.LeftIndent.Value, pd.LeftIndent.Value + pd.HangingIndent.Value) / 20.0
                                If indent < 0 Then indent = 0
                                x = indent
                                first = False
                            End Sub

            startLine()
            For Each tok In tokens
                Dim cur = tok
                Dim w = measure.Width(cur.Text, cur.Format)
                Dim isSpace = cur.Text.Trim = ""
                If Not isSpace AndAlso x + w > width AndAlso line.Fragments.Any(Function(f) f.Text.Trim <> "") Then
                    finish(False)
                    startLine()
                End If
                If isSpace AndAlso line.Fragments.Count = 0 AndAlso x > indent Then Continue For
                ' a word longer than a line is cut
                While Not isSpace AndAlso w > width - x AndAlso cur.Text.Length > 1 AndAlso line.Fragments.Count = 0
                    Dim n = cur.Text.Length - 1
                    While n > 1 AndAlso measure.Width(cur.Text.Substring(0, n), cur.Format) > width - x
                        n -= 1
                    End While
                    line.Fragments.Add(New Fragment With {.Text = cur.Text.Substring(0, n), .Format = cur.Format, .X = x,
                                                          .Width = measure.Width(cur.Text.Substring(0, n), cur.Format)})
                    finish(False)
                    startLine()
                    cur = New Fragment With {.Text = cur.Text.Substring(n), .Format = cur.Format}
                    w = measure.Width(cur.Text, cur.Format)
                End While
                line.Fragments.Add(New Fragment With {.Text = cur.Text, .Format = cur.Format, .X = x, .Width = w})
                x += w
            Next
            finish(True)
            Return result
        End Function

        ''' <summary>Header or footer of a page (the page's own kind first), or Nothing.</summary>
        Friend Shared Function HeaderFooterFor(page As LayoutPage, pageNumber As Integer, footer As Boolean) As HeaderFooter
            Dim hfs = page.Section.HeadersAndFooters
            If footer Then
                If page.IndexInSection = 1 AndAlso hfs.GetItem(HeaderFooterType.FooterFirst) IsNot Nothing Then Return hfs.GetItem(HeaderFooterType.FooterFirst)
                If pageNumber Mod 2 = 0 AndAlso hfs.GetItem(HeaderFooterType.FooterEven) IsNot Nothing Then Return hfs.GetItem(HeaderFooterType.FooterEven)
                If hfs.GetItem(HeaderFooterType.FooterEven) IsNot Nothing Then Return Nothing
                Return hfs.GetItem(HeaderFooterType.Footer)
            Else
                If page.IndexInSection = 1 AndAlso hfs.GetItem(HeaderFooterType.FirstPageHeader) IsNot Nothing Then Return hfs.GetItem(HeaderFooterType.FirstPageHeader)
                Return hfs.GetItem(HeaderFooterType.Header)
            End If
        End Function

        ''' <summary>Lines of a header or footer for a page, with its page number fields filled in.</summary>
        Friend Function HeaderFooterLines(hf As HeaderFooter, page As LayoutPage, totalPages As Integer) As List(Of LayoutLine)
            Dim m = hf.Part.Model.Clone
            Dim k = 0
            Dim i = 0
            While i < m.Length
                If m.Text(i) = Selection.FieldMark Then
                    Dim fld = If(k < hf.Part.Fields.Count, hf.Part.Fields(k), Nothing)
                    k += 1
                    Dim s = If(fld IsNot Nothing, fld.Render(fld.StartNumber + page.IndexInSection - 1, totalPages), "")
                    Dim f = m.Fmt(i)
                    m.Replace(i, 1, s, f)
                    i += s.Length
                Else
                    i += 1
                End If
            End While
            Dim r As New List(Of LayoutLine)
            Dim starts = m.ParaStarts()
            For p = 0 To starts.Count - 1
                Dim pe = If(p + 1 < starts.Count, starts(p + 1) - 1, m.Length)
                For Each ln In BreakLines(m, starts(p), pe, m.ParaEffective(p), page.Width - page.MarginLeft - page.MarginRight)
                    For Each fr In ln.Fragments
                        fr.X += page.MarginLeft
                    Next
                    r.Add(ln)
                Next
            Next
            Return r
        End Function
    End Class

End Namespace
