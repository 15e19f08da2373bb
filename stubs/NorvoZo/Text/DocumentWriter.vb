' Stand-in for the outside library NorvoZo (rich-text editor), which can't be had here.
' Writes the document (or a selected part) to files: RTF (RtfWriter), HTML (written here), PDF
' (handed to PDFsharp 6.2.4, pages from PageLayout) and MSWord. No package that can be had writes
' the old binary Word format (.doc), so "MSWord" writes the RTF of the document into the .doc
' file, which Word and LibreOffice open as a Word document. Printing draws the same page layout.
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Namespace NorvoZo

    Friend NotInheritable Class DocumentWriter

        Private Shared ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)

        Friend Shared Sub SaveDocument(tc As TextControl, path As String, type As StreamType)
            Select Case type
                Case StreamType.RichTextFormat, StreamType.MSWord
                    File.WriteAllText(path, RtfWriter.Write(tc, tc.Model, True), Latin1)
                Case StreamType.HTMLFormat
                    File.WriteAllText(path, Html(tc.Model, System.IO.Path.GetFileNameWithoutExtension(path)), New UTF8Encoding(False))
                Case StreamType.AdobePDF
                    Pdf(tc, tc.Model, path, 0)
            End Select
        End Sub

        ''' <summary>Writes a part of a document (a selection).</summary>
        Friend Shared Sub SaveModel(model As DocModel, path As String, type As StreamType, owner As TextControl)
            Select Case type
                Case StreamType.RichTextFormat, StreamType.MSWord
                    File.WriteAllText(path, RtfWriter.Write(Nothing, model, False), Latin1)
                Case StreamType.HTMLFormat
                    File.WriteAllText(path, Html(model, System.IO.Path.GetFileNameWithoutExtension(path)), New UTF8Encoding(False))
                Case StreamType.AdobePDF
                    If owner Is Nothing Then owner = New TextControl
                    Pdf(owner, model, path, -1)
            End Select
        End Sub

        '-----------------------------------------------------------------------------------
        ' HTML
        '-----------------------------------------------------------------------------------

        Friend Shared Function Html(m As DocModel, title As String) As String
            Dim o As New StringBuilder
            o.Append("<!DOCTYPE html>").Append(vbLf).Append("<html><head><meta charset=""utf-8"">")
            o.Append("<title>").Append(Esc(title)).Append("</title></head>").Append(vbLf).Append("<body>").Append(vbLf)
            Dim starts = m.ParaStarts()
            For i = 0 To starts.Count - 1
                Dim ps = starts(i)
                Dim pe = If(i + 1 < starts.Count, starts(i + 1) - 1, m.Length)
                Dim pd = m.ParaEffective(i)
                Dim align = "left"
                Select Case pd.Alignment.Value
                    Case HorizontalAlignment.Center : align = "center"
                    Case HorizontalAlignment.Right : align = "right"
                    Case HorizontalAlignment.Justify : align = "justify"
                End Select
                Dim ml = (pd.LeftIndent.Value + pd.HangingIndent.Value) / 20.0
                Dim ti = -pd.HangingIndent.Value / 20.0
                o.Append("<p style=""margin:").Append(Pt(pd.TopDistance.Value / 20.0)).Append(" 0 ").Append(Pt(pd.BottomDistance.Value / 20.0)).Append(" ").Append(Pt(ml))
                o.Append(";text-indent:").Append(Pt(ti)).Append(";text-align:").Append(align)
                o.Append(";line-height:").Append((pd.LineSpacing.Value * 1.15 / 100.0).ToString("0.##", Globalization.CultureInfo.InvariantCulture)).Append(""">")
                If pe = ps Then o.Append("<br>")
                For Each run In m.Runs(ps, pe - ps)
                    Dim f = run.Item3
                    o.Append("<span style=""font-family:'").Append(Esc(f.FontName)).Append("';font-size:").Append(Pt(f.Size / 20.0))
                    If f.Bold Then o.Append(";font-weight:bold")
                    If f.Italic Then o.Append(";font-style:italic")
                    Dim deco = ""
                    If f.Underline <> FontUnderlineStyle.None Then deco &= " underline"
                    If f.Strikeout Then deco &= " line-through"
                    If deco <> "" Then o.Append(";text-decoration:").Append(deco.Trim)
                    If f.Underline = FontUnderlineStyle.Dash Then o.Append(";text-decoration-style:dashed")
                    If f.ForeColor.ToArgb <> Color.Black.ToArgb Then o.Append(";color:").Append(HexColor(f.ForeColor))
                    If f.HasBack Then o.Append(";background-color:").Append(HexColor(f.BackColor))
                    o.Append(""">")
                    For Each c In m.Text.ToString(run.Item1, run.Item2)
                        Select Case c
                            Case vbTab : o.Append("&emsp;")
                            Case Selection.FieldMark
                            Case Else : o.Append(Esc(c.ToString))
                        End Select
                    Next
                    o.Append("</span>")
                Next
                o.Append("</p>").Append(vbLf)
                If pe < m.Length AndAlso m.Text(pe) = ChrW(12) Then o.Append("<div style=""page-break-after:always""></div>").Append(vbLf)
            Next
            o.Append("</body></html>").Append(vbLf)
            Return o.ToString
        End Function

        Private Shared Function Pt(v As Double) As String
            Return v.ToString("0.##", Globalization.CultureInfo.InvariantCulture) & "pt"
        End Function

        Private Shared Function HexColor(c As Color) As String
            Return "#" & c.R.ToString("x2") & c.G.ToString("x2") & c.B.ToString("x2")
        End Function

        Private Shared Function Esc(s As String) As String
            Return s.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;").Replace("""", "&quot;")
        End Function

        '-----------------------------------------------------------------------------------
        ' Drawing pages (PDF and printer)
        '-----------------------------------------------------------------------------------

        Private MustInherit Class Painter
            Friend MustOverride Sub Text(fr As Fragment, y As Double, lineHeight As Double)
        End Class

        Private Shared Sub DrawPage(pl As PageLayout, page As LayoutPage, pageNumber As Integer, p As Painter)
            For Each ln In page.Lines
                For Each fr In ln.Fragments
                    p.Text(fr, ln.Y, ln.TextHeight)
                Next
            Next
            Dim hdr = PageLayout.HeaderFooterFor(page, pageNumber, False)
            If hdr IsNot Nothing Then
                Dim y = Math.Max(hdr.Distance / 20.0, 18)
                For Each ln In pl.HeaderFooterLines(hdr, page, pl.Pages.Count)
                    For Each fr In ln.Fragments
                        p.Text(fr, y, ln.TextHeight)
                    Next
                    y += ln.Height
                Next
            End If
            Dim ftr = PageLayout.HeaderFooterFor(page, pageNumber, True)
            If ftr IsNot Nothing Then
                Dim lines = pl.HeaderFooterLines(ftr, page, pl.Pages.Count)
                Dim total = lines.Sum(Function(l) l.Height)
                Dim y = page.Height - Math.Max(ftr.Distance / 20.0, 18) - total
                For Each ln In lines
                    For Each fr In ln.Fragments
                        p.Text(fr, y, ln.TextHeight)
                    Next
                    y += ln.Height
                Next
            End If
        End Sub

        '-----------------------------------------------------------------------------------
        ' PDF (PDFsharp)
        '-----------------------------------------------------------------------------------

        Private NotInheritable Class PdfMeasurer
            Inherits Measurer
            Private ReadOnly g As XGraphics = XGraphics.CreateMeasureContext(New XSize(2000, 2000), XGraphicsUnit.Point, XPageDirection.Downwards)
            Private ReadOnly fonts As New Dictionary(Of String, XFont)
            Private ReadOnly widths As New Dictionary(Of String, Double)

            Friend Function FontOf(f As CharFormat) As XFont
                Dim key = f.FontName & "|" & f.Size & "|" & f.Bold & f.Italic
                Dim r As XFont = Nothing
                If Not fonts.TryGetValue(key, r) Then
                    Dim st = XFontStyleEx.Regular
                    If f.Bold Then st = st Or XFontStyleEx.Bold
                    If f.Italic Then st = st Or XFontStyleEx.Italic
                    r = New XFont(f.FontName, f.Size / 20.0, st)
                    fonts(key) = r
                End If
                Return r
            End Function

            Friend Overrides Function Width(text As String, f As CharFormat) As Double
                Dim key = f.FontName & "|" & f.Size & "|" & f.Bold & f.Italic & "|" & text
                Dim w As Double
                If Not widths.TryGetValue(key, w) Then
                    w = g.MeasureString(text, FontOf(f)).Width
                    widths(key) = w
                End If
                Return w
            End Function

            Friend Overrides Function LineHeight(f As CharFormat) As Double
                Return FontOf(f).GetHeight()
            End Function
        End Class

        Private NotInheritable Class PdfPainter
            Inherits Painter
            Friend G As XGraphics
            Friend M As PdfMeasurer

            Friend Overrides Sub Text(fr As Fragment, y As Double, lineHeight As Double)
                Dim f = fr.Format
                If f.HasBack Then G.DrawRectangle(New XSolidBrush(XColor.FromArgb(f.BackColor.ToArgb)), fr.X, y, fr.Width, lineHeight)
                Dim xf = M.FontOf(f)
                Dim col = XColor.FromArgb(f.ForeColor.ToArgb)
                G.DrawString(fr.Text, xf, New XSolidBrush(col), fr.X, y, XStringFormats.TopLeft)
                Dim asc = lineHeight * 0.8
                If f.Underline <> FontUnderlineStyle.None AndAlso fr.Text.Trim <> "" Then
                    Dim pen As New XPen(col, If(f.Underline = FontUnderlineStyle.ThickSingleLine, 1.2, 0.6))
                    If f.Underline = FontUnderlineStyle.Dash Then pen.DashStyle = XDashStyle.Dash
                    G.DrawLine(pen, fr.X, y + asc + 1.5, fr.X + fr.Width, y + asc + 1.5)
                End If
                If f.Strikeout AndAlso fr.Text.Trim <> "" Then G.DrawLine(New XPen(col, 0.6), fr.X, y + asc * 0.65, fr.X + fr.Width, y + asc * 0.65)
            End Sub
        End Class

        Private Shared fontResolverSet As Boolean

        Friend Shared Sub Pdf(tc As TextControl, model As DocModel, path As String, basePos As Integer)
            If Not fontResolverSet Then
                If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New SystemFontResolver
                fontResolverSet = True
            End If
            Dim m As New PdfMeasurer
            Dim pl = PageLayout.Build(tc, model, m, Math.Max(0, basePos))
            Using doc As New PdfDocument
                doc.Info.Creator = "Seite-1"
                ' PDFsharp's compressed streams come out with a wrong checksum under Mono: write them plain
                doc.Options.NoCompression = True
                doc.Options.CompressContentStreams = False
                Dim n = 0
                For Each page In pl.Pages
                    n += 1
                    Dim pp = doc.AddPage()
                    pp.Width = XUnit.FromPoint(page.Width)
                    pp.Height = XUnit.FromPoint(page.Height)
                    Using g = XGraphics.FromPdfPage(pp)
                        DrawPage(pl, page, n, New PdfPainter With {.G = g, .M = m})
                    End Using
                Next
                doc.Save(path)
            End Using
        End Sub

        '-----------------------------------------------------------------------------------
        ' Printing
        '-----------------------------------------------------------------------------------

        Private NotInheritable Class GdiPainter
            Inherits Painter
            Friend G As Graphics

            Friend Overrides Sub Text(fr As Fragment, y As Double, lineHeight As Double)
                Dim f = fr.Format
                If f.HasBack Then
                    Using b As New SolidBrush(f.BackColor)
                        G.FillRectangle(b, CSng(fr.X), CSng(y), CSng(fr.Width), CSng(lineHeight))
                    End Using
                End If
                Using b As New SolidBrush(f.ForeColor)
                    G.DrawString(fr.Text, GdiMeasurer.FontOf(f), b, CSng(fr.X), CSng(y), StringFormat.GenericTypographic)
                End Using
            End Sub
        End Class

        Friend Shared Sub Print(tc As TextControl, document As System.Drawing.Printing.PrintDocument)
            Dim pl = PageLayout.Build(tc, New GdiMeasurer)
            Dim ps = document.PrinterSettings
            Dim first = 1, last = pl.Pages.Count
            If ps IsNot Nothing AndAlso ps.PrintRange = System.Drawing.Printing.PrintRange.SomePages Then
                first = Math.Max(1, ps.FromPage)
                last = Math.Min(pl.Pages.Count, If(ps.ToPage > 0, ps.ToPage, pl.Pages.Count))
            End If
            Dim current = first
            Dim handler As System.Drawing.Printing.PrintPageEventHandler =
                Sub(sender, e)
                    e.Graphics.PageUnit = GraphicsUnit.Point
                    If current <= last AndAlso current <= pl.Pages.Count Then
                        DrawPage(pl, pl.Pages(current - 1), current, New GdiPainter With {.G = e.Graphics})
                    End If
                    current += 1
                    e.HasMorePages = current <= last
                End Sub
            AddHandler document.PrintPage, handler
            Try
                document.Print()
            Finally
                RemoveHandler document.PrintPage, handler
            End Try
        End Sub
    End Class

    ''' <summary>
    ''' Finds TrueType fonts for PDFsharp in the system's font folders (Debian: /usr/share/fonts).
    ''' A family that is not there is replaced by a metric match (Calibri: Carlito, Arial:
    ''' Liberation Sans, ...) or by DejaVu Sans.
    ''' </summary>
    Friend NotInheritable Class SystemFontResolver
        Implements IFontResolver

        Private Shared ReadOnly faces As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)   ' "family|b|i" -> file
        Private Shared scanned As Boolean

        Private Shared ReadOnly Substitutes As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase) From {
            {"Calibri", {"Carlito", "Liberation Sans", "Arimo", "DejaVu Sans"}},
            {"Cambria", {"Caladea", "Liberation Serif", "DejaVu Serif"}},
            {"Arial", {"Liberation Sans", "Arimo", "DejaVu Sans"}},
            {"Helvetica", {"Liberation Sans", "Arimo", "DejaVu Sans"}},
            {"Times New Roman", {"Liberation Serif", "Tinos", "DejaVu Serif"}},
            {"Georgia", {"Gelasio", "DejaVu Serif"}},
            {"Courier New", {"Liberation Mono", "Cousine", "DejaVu Sans Mono"}},
            {"Courier", {"Liberation Mono", "DejaVu Sans Mono"}}}

        Private Shared Sub Scan()
            If scanned Then Return
            scanned = True
            Dim dirs As New List(Of String) From {"/usr/share/fonts", "/usr/local/share/fonts",
                System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".fonts"),
                System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".local/share/fonts")}
            Try
                Dim winFonts = Environment.GetFolderPath(Environment.SpecialFolder.Fonts)
                If winFonts <> "" Then dirs.Add(winFonts)
            Catch ex As Exception
            End Try
            For Each d In dirs
                If Not Directory.Exists(d) Then Continue For
                For Each f In Directory.EnumerateFiles(d, "*.*", SearchOption.AllDirectories)
                    If Not f.EndsWith(".ttf", StringComparison.OrdinalIgnoreCase) Then Continue For
                    Try
                        Dim info = ReadNames(f)
                        If info Is Nothing Then Continue For
                        Dim key = info.Item1 & "|" & info.Item2 & "|" & info.Item3
                        If Not faces.ContainsKey(key) Then faces(key) = f
                    Catch ex As Exception
                    End Try
                Next
            Next
        End Sub

        ''' <summary>Family name and bold/italic of a TrueType file, from its name table.</summary>
        Private Shared Function ReadNames(path As String) As Tuple(Of String, Boolean, Boolean)
            Using fs = File.OpenRead(path), br As New BinaryReader(fs)
                Dim be16 = Function() As Integer
                               Dim b = br.ReadBytes(2)
                               Return (CInt(b(0)) << 8) Or b(1)
                           End Function
                Dim be32 = Function() As Long
                               Dim b = br.ReadBytes(4)
                               Return (CLng(b(0)) << 24) Or (CLng(b(1)) << 16) Or (CLng(b(2)) << 8) Or b(3)
                           End Function
                fs.Position = 4
                Dim numTables = be16()
                fs.Position = 12
                Dim nameOff As Long = -1
                For i = 0 To numTables - 1
                    Dim tag = Encoding.ASCII.GetString(br.ReadBytes(4))
                    be32()
                    Dim off = be32()
                    be32()
                    If tag = "name" Then nameOff = off
                Next
                If nameOff < 0 Then Return Nothing
                fs.Position = nameOff
                be16()
                Dim count = be16()
                Dim strOff = be16()
                Dim family As String = Nothing, subFamily As String = Nothing
                Dim typoFamily As String = Nothing, typoSub As String = Nothing
                For i = 0 To count - 1
                    Dim platform = be16(), enc = be16(), lang = be16(), nameId = be16(), len = be16(), off = be16()
                    If Not (nameId = 1 OrElse nameId = 2 OrElse nameId = 16 OrElse nameId = 17) Then Continue For
                    Dim keep = fs.Position
                    fs.Position = nameOff + strOff + off
                    Dim bytes = br.ReadBytes(len)
                    fs.Position = keep
                    Dim s As String
                    If platform = 3 OrElse platform = 0 Then
                        If platform = 3 AndAlso lang <> &H409 Then Continue For
                        s = Encoding.BigEndianUnicode.GetString(bytes)
                    ElseIf platform = 1 AndAlso lang = 0 Then
                        s = Encoding.ASCII.GetString(bytes)
                    Else
                        Continue For
                    End If
                    Select Case nameId
                        Case 1 : If family Is Nothing Then family = s
                        Case 2 : If subFamily Is Nothing Then subFamily = s
                        Case 16 : If typoFamily Is Nothing Then typoFamily = s
                        Case 17 : If typoSub Is Nothing Then typoSub = s
                    End Select
                Next
                Dim fam = If(typoFamily, family)
                Dim sf = If(typoSub, If(subFamily, ""))
                If fam Is Nothing Then Return Nothing
                Dim bold = sf.IndexOf("Bold", StringComparison.OrdinalIgnoreCase) >= 0
                Dim italic = sf.IndexOf("Italic", StringComparison.OrdinalIgnoreCase) >= 0 OrElse sf.IndexOf("Oblique", StringComparison.OrdinalIgnoreCase) >= 0
                If Not bold AndAlso Not italic AndAlso sf <> "" AndAlso Not sf.Equals("Regular", StringComparison.OrdinalIgnoreCase) AndAlso
                   Not sf.Equals("Book", StringComparison.OrdinalIgnoreCase) AndAlso Not sf.Equals("Roman", StringComparison.OrdinalIgnoreCase) Then
                    ' light, condensed and other cuts are kept under their own family name
                    fam = fam & " " & sf
                End If
                Return Tuple.Create(fam, bold, italic)
            End Using
        End Function

        Public Function ResolveTypeface(familyName As String, bold As Boolean, italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            SyncLock faces
                Scan()
                Dim names As New List(Of String) From {familyName}
                Dim subs As String() = Nothing
                If Substitutes.TryGetValue(familyName, subs) Then names.AddRange(subs)
                names.AddRange({"DejaVu Sans", "Liberation Sans", "Noto Sans"})
                For Each n In names
                    Dim k = n & "|" & bold & "|" & italic
                    If faces.ContainsKey(k) Then Return New FontResolverInfo(k)
                    k = n & "|False|False"
                    If faces.ContainsKey(k) Then Return New FontResolverInfo(k, bold, italic)
                Next
                If faces.Count > 0 Then
                    Dim k = faces.Keys.First
                    Return New FontResolverInfo(k, bold, italic)
                End If
                Return Nothing
            End SyncLock
        End Function

        Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
            SyncLock faces
                Scan()
                Dim f As String = Nothing
                If faces.TryGetValue(faceName, f) Then Return File.ReadAllBytes(f)
                Return Nothing
            End SyncLock
        End Function
    End Class

End Namespace
