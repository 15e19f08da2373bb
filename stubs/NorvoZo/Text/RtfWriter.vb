' Stand-in for the outside library NorvoZo (rich-text editor), which can't be had here.
' Writes RTF from the document model: fonts, colours, bold/italic/underline/strike-out, text
' background, paragraph alignment, indents, distances and line spacing, page breaks, sections
' with page size, margins, headers and footers (page number fields as PAGE / NUMPAGES fields).
' Characters above U+00FF are written as \uN with a cp1252 (or "?") fallback, so "„Grüße“"
' survives. Notes (SubTextParts) and text frames go into groups of their own ({\*\nzstp ...},
' {\*\nzframe ...}) that other RTF readers skip.
Namespace NorvoZo

    Friend NotInheritable Class RtfWriter

        Private ReadOnly fonts As New List(Of String)
        Private ReadOnly colors As New List(Of Color)
        Private ReadOnly sb As New StringBuilder

        Private Shared ReadOnly Cp1252 As Encoding = GetCp1252()

        Private Shared Function GetCp1252() As Encoding
            Try
                Return Encoding.GetEncoding(1252, EncoderFallback.ExceptionFallback, DecoderFallback.ReplacementFallback)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>RTF of a model; with owner, also its sections, headers, footers, notes and frames.</summary>
        Friend Shared Function Write(owner As TextControl, model As DocModel, withExtras As Boolean) As String
            Dim w As New RtfWriter
            Return w.Build(owner, model, withExtras)
        End Function

        Private Function FontIndex(name As String) As Integer
            Dim i = fonts.IndexOf(name)
            If i < 0 Then
                fonts.Add(name)
                i = fonts.Count - 1
            End If
            Return i
        End Function

        Private Function ColorIndex(c As Color) As Integer
            For i = 0 To colors.Count - 1
                If colors(i).ToArgb = c.ToArgb Then Return i + 1
            Next
            colors.Add(c)
            Return colors.Count
        End Function

        Private Function Build(owner As TextControl, model As DocModel, withExtras As Boolean) As String
            Dim body As New StringBuilder
            Dim sections As List(Of Section) = If(owner IsNot Nothing AndAlso withExtras, owner.SectionList, Nothing)
            Dim facing = False
            If sections IsNot Nothing Then
                For Each s In sections
                    If s.HeadersAndFooters.GetItem(HeaderFooterType.FooterEven) IsNot Nothing Then facing = True
                Next
                body.Append(SectionProps(owner, sections(0)))
            End If
            WriteParagraphs(body, model, Nothing, sections, owner)

            If fonts.Count = 0 Then FontIndex(model.DefaultChar.FontName)
            ' header
            sb.Append("{\rtf1\ansi\ansicpg1252\deff0\uc1")
            sb.Append("{\fonttbl")
            For i = 0 To fonts.Count - 1
                sb.Append("{\f").Append(i).Append("\fnil\fcharset0 ")
                AppendText(sb, fonts(i))
                sb.Append(";}")
            Next
            sb.Append("}")
            sb.Append("{\colortbl;")
            For Each c In colors
                sb.Append("\red").Append(c.R).Append("\green").Append(c.G).Append("\blue").Append(c.B).Append(";")
            Next
            sb.Append("}").Append(vbCrLf)
            If owner IsNot Nothing AndAlso withExtras Then
                sb.Append(DocProps(owner))
                If facing Then sb.Append("\facingp")
                sb.Append(vbCrLf)
                For Each stp In owner.SubTextParts.Items
                    sb.Append("{\*\nzstp ").Append(stp.PStart).Append(" ").Append(stp.PLength).Append(" ").Append(stp.ID).Append(" ")
                    sb.Append(Hex(stp.Name)).Append(" ").Append(Hex(If(stp.Data Is Nothing, "", stp.Data.ToString))).Append("}").Append(vbCrLf)
                Next
                For Each f In owner.TextFrames.Items
                    Dim target = If(f.HypertextLinks.Items.Count > 0, f.HypertextLinks.Items(0).Target, "")
                    sb.Append("{\*\nzframe ").Append(f.Anchor).Append(" ").Append(f.Size.Width).Append(" ").Append(f.Size.Height).Append(" ")
                    sb.Append(Hex(f.Part.Model.GetText())).Append(" ").Append(Hex(target)).Append("}").Append(vbCrLf)
                Next
            End If
            sb.Append(body)
            sb.Append("}")
            Return sb.ToString
        End Function

        Private Shared Function Hex(s As String) As String
            Dim b = Encoding.UTF8.GetBytes(If(s, ""))
            If b.Length = 0 Then Return "-"
            Return BitConverter.ToString(b).Replace("-", "")
        End Function

        Private Shared Function Twips(owner As TextControl, v As Double) As Integer
            Return CInt(Math.Round(owner.UnitToPoints(v) * 20))
        End Function

        Private Function DocProps(owner As TextControl) As String
            Dim r As New StringBuilder
            r.Append("\paperw").Append(Twips(owner, owner.PageSize.Width)).Append("\paperh").Append(Twips(owner, owner.PageSize.Height))
            r.Append("\margl").Append(Twips(owner, owner.PageMargins.Left)).Append("\margr").Append(Twips(owner, owner.PageMargins.Right))
            r.Append("\margt").Append(Twips(owner, owner.PageMargins.Top)).Append("\margb").Append(Twips(owner, owner.PageMargins.Bottom))
            If owner.Landscape Then r.Append("\landscape")
            Return r.ToString
        End Function

        Private Function SectionProps(owner As TextControl, s As Section) As String
            Dim r As New StringBuilder("\sectd")
            If (s.BreakKind And SectionBreakKind.OddPageSectionBreak) <> 0 Then r.Append("\sbkodd")
            Dim m = s.Format.PageMargins
            If m.SetAt > owner.PageMargins.SetAt Then
                r.Append("\marglsxn").Append(Twips(owner, m.Left)).Append("\margrsxn").Append(Twips(owner, m.Right))
                r.Append("\margtsxn").Append(Twips(owner, m.Top)).Append("\margbsxn").Append(Twips(owner, m.Bottom))
            End If
            If s.Format.Landscape Then r.Append("\lndscpsxn")
            If s.Format.RestartPageNumbering Then r.Append("\pgnrestart\pgnstarts1")
            Dim hfs = s.HeadersAndFooters
            If hfs.GetItem(HeaderFooterType.FooterFirst) IsNot Nothing OrElse hfs.GetItem(HeaderFooterType.FirstPageHeader) IsNot Nothing Then r.Append("\titlepg")
            For Each kv In hfs.Items
                Dim hf = kv.Value
                Dim tag As String
                Select Case kv.Key
                    Case HeaderFooterType.Header : tag = "header"
                    Case HeaderFooterType.FirstPageHeader : tag = "headerf"
                    Case HeaderFooterType.Footer : tag = "footer"
                    Case HeaderFooterType.FooterFirst : tag = "footerf"
                    Case Else : tag = "footerl"
                End Select
                Dim inner As New StringBuilder
                WriteParagraphs(inner, hf.Part.Model, hf.Part, Nothing, owner)
                r.Append("{\").Append(tag).Append(" ").Append(inner).Append("}")
            Next
            r.Append(vbCrLf)
            Return r.ToString
        End Function

        Private Sub WriteParagraphs(o As StringBuilder, m As DocModel, part As PartHost, sections As List(Of Section), owner As TextControl)
            Dim starts = m.ParaStarts()
            Dim fieldNo = 0
            For i = 0 To starts.Count - 1
                Dim ps = starts(i)
                Dim pe = If(i + 1 < starts.Count, starts(i + 1) - 1, m.Length)
                Dim pd = m.ParaEffective(i)
                o.Append("\pard\plain")
                Select Case pd.Alignment.Value
                    Case HorizontalAlignment.Center : o.Append("\qc")
                    Case HorizontalAlignment.Right : o.Append("\qr")
                    Case HorizontalAlignment.Justify : o.Append("\qj")
                    Case Else : o.Append("\ql")
                End Select
                ' first line at LeftIndent, the others at LeftIndent + HangingIndent
                Dim li = pd.LeftIndent.Value + pd.HangingIndent.Value
                Dim fi = -pd.HangingIndent.Value
                If li <> 0 Then o.Append("\li").Append(li)
                If fi <> 0 Then o.Append("\fi").Append(fi)
                If pd.TopDistance.Value <> 0 Then o.Append("\sb").Append(pd.TopDistance.Value)
                If pd.BottomDistance.Value <> 0 Then o.Append("\sa").Append(pd.BottomDistance.Value)
                o.Append("\sl").Append(CInt(Math.Round(240 * pd.LineSpacing.Value / 100.0))).Append("\slmult1 ")
                For Each run In m.Runs(ps, pe - ps)
                    Dim f = run.Item3
                    o.Append("{\f").Append(FontIndex(f.FontName)).Append("\fs").Append(CInt(Math.Round(f.Size / 10.0)))
                    If f.Bold Then o.Append("\b")
                    If f.Italic Then o.Append("\i")
                    If f.Strikeout Then o.Append("\strike")
                    Select Case f.Underline
                        Case FontUnderlineStyle.Single, FontUnderlineStyle.SingleAccounting : o.Append("\ul")
                        Case FontUnderlineStyle.ThickSingleLine : o.Append("\ulth")
                        Case FontUnderlineStyle.Dash : o.Append("\uldash")
                    End Select
                    If f.ForeColor.ToArgb <> Color.Black.ToArgb Then o.Append("\cf").Append(ColorIndex(f.ForeColor))
                    If f.HasBack Then
                        Dim bi = ColorIndex(f.BackColor)
                        o.Append("\highlight").Append(bi).Append("\cb").Append(bi)
                    End If
                    o.Append(" ")
                    For k = run.Item1 To run.Item1 + run.Item2 - 1
                        Dim c = m.Text(k)
                        If c = Selection.FieldMark Then
                            Dim fld = If(part IsNot Nothing AndAlso fieldNo < part.Fields.Count, part.Fields(fieldNo), Nothing)
                            fieldNo += 1
                            Dim inst = If(fld IsNot Nothing AndAlso fld.ShowNumberOfPages, "NUMPAGES", "PAGE")
                            o.Append("{\field{\*\fldinst ").Append(inst).Append("}{\fldrslt ")
                            AppendText(o, If(fld IsNot Nothing, fld.Render(fld.StartNumber, 1), "1"))
                            o.Append("}}")
                        Else
                            AppendChar(o, c)
                        End If
                    Next
                    o.Append("}")
                Next
                If i + 1 < starts.Count Then
                    Dim nextStart = starts(i + 1)
                    Dim ns As Section = Nothing
                    If sections IsNot Nothing Then
                        For Each s In sections.Skip(1)
                            If s.StartPos = nextStart Then ns = s
                        Next
                    End If
                    If ns IsNot Nothing Then
                        o.Append("\sect").Append(vbCrLf).Append(SectionProps(owner, ns))
                    ElseIf m.Text(pe) = ChrW(12) Then
                        o.Append("\page").Append(vbCrLf)
                    Else
                        o.Append("\par").Append(vbCrLf)
                    End If
                End If
            Next
        End Sub

        Private Shared Sub AppendText(o As StringBuilder, s As String)
            For Each c In s
                AppendChar(o, c)
            Next
        End Sub

        Private Shared Sub AppendChar(o As StringBuilder, c As Char)
            Dim code = AscW(c) And &HFFFF
            Select Case c
                Case "\"c : o.Append("\\")
                Case "{"c : o.Append("\{")
                Case "}"c : o.Append("\}")
                Case vbTab : o.Append("\tab ")
                Case ChrW(&HA0) : o.Append("\~")
                Case Else
                    If code < 32 Then
                        ' other control characters are not written
                    ElseIf code < 128 Then
                        o.Append(c)
                    ElseIf code >= &HA0 AndAlso code <= &HFF Then
                        o.Append("\'").Append(code.ToString("x2"))
                    Else
                        o.Append("\u").Append(If(code > 32767, code - 65536, code))
                        Dim fb = Fallback(c)
                        If fb >= 0 Then
                            o.Append("\'").Append(fb.ToString("x2"))
                        Else
                            o.Append("?")
                        End If
                    End If
            End Select
        End Sub

        ''' <summary>The cp1252 byte of a character, or -1.</summary>
        Private Shared Function Fallback(c As Char) As Integer
            If Cp1252 Is Nothing Then Return -1
            Try
                Dim b = Cp1252.GetBytes(New Char() {c})
                If b.Length = 1 AndAlso b(0) >= &H80 Then Return b(0)
            Catch ex As Exception
            End Try
            Return -1
        End Function
    End Class

End Namespace
