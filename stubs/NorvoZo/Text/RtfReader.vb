' Stand-in for the outside library NorvoZo (rich-text editor), which can't be had here.
' Reads RTF into the document model: font and colour tables, character formats (font, size,
' bold, italic, underline, strike-out, colour, highlight), paragraph formats (alignment, indents,
' distances, line spacing), \uN with its fallback, \'xx in cp1252, page and section breaks,
' headers and footers, field results, and this control's own notes and text frames. Pictures,
' tables and other destinations are skipped (table cells become tabs and rows paragraphs).
Namespace NorvoZo

    Friend NotInheritable Class RtfReader

        Private Class State
            Friend Font As Integer
            Friend HalfPoints As Integer = 24
            Friend Bold, Italic, Strike As Boolean
            Friend Underline As FontUnderlineStyle
            Friend Fore As Integer
            Friend Back As Integer
            Friend Uc As Integer = 1
            Friend Skip As Boolean
            Friend Dest As String = ""
            Friend Target As DocModel
            Friend Para As New ParaData
            Friend Function Clone() As State
                Dim s = DirectCast(MemberwiseClone(), State)
                s.Para = Para.Clone
                Return s
            End Function
        End Class

        Private ReadOnly src As String
        Private pos As Integer
        Private st As New State
        Private ReadOnly stack As New Stack(Of State)
        Private ReadOnly fonts As New Dictionary(Of Integer, String)
        Private ReadOnly colors As New List(Of Color)
        Private defFont As Integer
        Private skipChars As Integer
        Private ReadOnly main As New DocModel
        Private ReadOnly sectionStarts As New List(Of Integer)
        Private ReadOnly headers As New List(Of Tuple(Of Integer, HeaderFooterType, DocModel))
        Private ReadOnly notes As New List(Of String)
        Private ReadOnly frameDefs As New List(Of String)
        Private groupText As StringBuilder
        Private fontNameBuf As New StringBuilder
        Private colR, colG, colB As Integer
        Private colHas As Boolean

        Private Shared ReadOnly Cp1252Extra As Char() = (ChrW(&H20AC) & "?" & ChrW(&H201A) & ChrW(&H192) & ChrW(&H201E) & ChrW(&H2026) & ChrW(&H2020) & ChrW(&H2021) &
            ChrW(&H2C6) & ChrW(&H2030) & ChrW(&H160) & ChrW(&H2039) & ChrW(&H152) & "?" & ChrW(&H17D) & "?" &
            "?" & ChrW(&H2018) & ChrW(&H2019) & ChrW(&H201C) & ChrW(&H201D) & ChrW(&H2022) & ChrW(&H2013) & ChrW(&H2014) &
            ChrW(&H2DC) & ChrW(&H2122) & ChrW(&H161) & ChrW(&H203A) & ChrW(&H153) & "?" & ChrW(&H17E) & ChrW(&H178)).ToCharArray

        Private Sub New(text As String)
            src = text
            main.Paras.Clear()
            main.Paras.Add(New ParaData)
            st.Target = main
        End Sub

        ''' <summary>Reads RTF into the control: replaces the (cleared) document, or appends at its end.</summary>
        Friend Shared Sub Read(rtf As String, owner As TextControl, settings As LoadSettings, append As Boolean)
            Dim r As New RtfReader(rtf)
            r.main.DefaultChar = owner.Model.DefaultChar
            r.main.DefaultPara = owner.Model.DefaultPara
            r.Parse()
            If Not r.finished Then r.FinishParagraph(r.main, True)
            Dim basePos = owner.Model.Length
            owner.Model.InsertModel(basePos, r.main)
            If append Then Return
            ' sections, headers and footers
            For Each p In r.sectionStarts
                owner.AddSection(0, p)
            Next
            For Each h In r.headers
                Dim sec = owner.Sections.Item(Math.Min(h.Item1 + 1, owner.SectionList.Count))
                sec.HeadersAndFooters.Remove(h.Item2)
                sec.HeadersAndFooters.Add(h.Item2)
                Dim hf = sec.HeadersAndFooters.GetItem(h.Item2)
                h.Item3.DefaultPara = owner.Model.DefaultPara
                hf.Part.Model = h.Item3
            Next
            If settings IsNot Nothing AndAlso settings.LoadSubTextParts Then
                For Each n In r.notes
                    Dim a = n.Trim.Split(" "c)
                    If a.Length < 5 Then Continue For
                    Dim stp As New SubTextPart(Unhex(a(3)), CInt(a(2)), CInt(a(0)), CInt(a(1)))
                    stp.Data = Unhex(a(4))
                    owner.SubTextParts.Items.Add(stp)
                Next
            End If
            For Each fd In r.frameDefs
                Dim a = fd.Trim.Split(" "c)
                If a.Length < 5 Then Continue For
                Dim tf As New TextFrame(New Size(CInt(a(1)), CInt(a(2))))
                owner.TextFrames.Items.Add(tf)
                tf.Owner = owner
                tf.Part.Owner = owner
                tf.Anchor = Math.Min(CInt(a(0)), owner.Model.Length)
                tf.Part.Model.DefaultChar = owner.Model.DefaultChar
                Dim target = Unhex(a(4))
                Dim text = Unhex(a(3))
                If target <> "" Then
                    tf.HypertextLinks.Add(New HypertextLink(text, target))
                    tf.Part.Model.ApplyChar(0, text.Length, Function(f) f.WithForeColor(Color.Blue).WithUnderline(FontUnderlineStyle.Single))
                Else
                    tf.Part.Model.Replace(0, 0, text, tf.Part.Model.DefaultChar)
                End If
            Next
        End Sub

        Private Shared Function Unhex(s As String) As String
            If s = "-" Then Return ""
            Dim b(s.Length \ 2 - 1) As Byte
            For i = 0 To b.Length - 1
                b(i) = Convert.ToByte(s.Substring(i * 2, 2), 16)
            Next
            Return Encoding.UTF8.GetString(b)
        End Function

        Private Function CurrentFormat() As CharFormat
            Dim name As String = Nothing
            If Not fonts.TryGetValue(st.Font, name) Then
                If Not fonts.TryGetValue(defFont, name) Then name = main.DefaultChar.FontName
            End If
            Dim fore = If(st.Fore > 0 AndAlso st.Fore < colors.Count, colors(st.Fore), Color.Black)
            Dim back = If(st.Back > 0 AndAlso st.Back < colors.Count, colors(st.Back), Color.Empty)
            Return New CharFormat(name, st.HalfPoints * 10, st.Bold, st.Italic, st.Strike, st.Underline, fore, back)
        End Function

        Private lastFmt As CharFormat
        Private lastKey As String

        Private Sub Emit(c As Char)
            If skipChars > 0 Then
                skipChars -= 1
                Return
            End If
            If st.Skip Then Return
            Select Case st.Dest
                Case "fonttbl"
                    If c = ";"c Then
                        fonts(st.Font) = fontNameBuf.ToString.Trim
                        fontNameBuf.Clear()
                    Else
                        fontNameBuf.Append(c)
                    End If
                    Return
                Case "colortbl"
                    If c = ";"c Then
                        colors.Add(If(colHas, Color.FromArgb(colR, colG, colB), Color.Empty))
                        colR = 0 : colG = 0 : colB = 0 : colHas = False
                    End If
                    Return
                Case "nz"
                    groupText.Append(c)
                    Return
            End Select
            If st.Target Is Nothing Then Return
            Dim key = st.Font & "|" & st.HalfPoints & "|" & st.Bold & st.Italic & st.Strike & "|" & CInt(st.Underline) & "|" & st.Fore & "|" & st.Back
            If key <> lastKey Then
                lastFmt = CurrentFormat()
                lastKey = key
            End If
            st.Target.Text.Append(c)
            st.Target.Fmt.Add(lastFmt)
        End Sub

        Private Sub FinishParagraph(m As DocModel, last As Boolean, Optional break As String = vbLf)
            m.Paras(m.Paras.Count - 1) = st.Para.Clone
            If Not last Then
                m.Text.Append(break)
                m.Fmt.Add(If(m.Fmt.Count > 0, m.Fmt(m.Fmt.Count - 1), CurrentFormat()))
                m.Paras.Add(New ParaData)
            End If
        End Sub

        Private Sub Parse()
            While pos < src.Length
                Dim c = src(pos)
                Select Case c
                    Case "{"c
                        stack.Push(st.Clone)
                        pos += 1
                    Case "}"c
                        pos += 1
                        EndGroup()
                    Case "\"c
                        ReadControl()
                    Case vbCr, vbLf
                        pos += 1
                    Case Else
                        pos += 1
                        Emit(c)
                End Select
            End While
        End Sub

        Private finished As Boolean

        Private Sub EndGroup()
            Dim ending = st
            If stack.Count = 0 Then Return
            If stack.Count = 1 AndAlso Not finished Then
                ' the document ends: its last paragraph takes the paragraph format in effect
                FinishParagraph(main, True)
                finished = True
            End If
            st = stack.Pop()
            If ending.Dest = "nz" AndAlso st.Dest <> "nz" AndAlso groupText IsNot Nothing Then
                If groupKind = "nzstp" Then notes.Add(groupText.ToString) Else frameDefs.Add(groupText.ToString)
                groupText = Nothing
            End If
            If ending.Dest = "fonttbl" AndAlso fontNameBuf.Length > 0 AndAlso st.Dest <> "fonttbl" Then
                fonts(ending.Font) = fontNameBuf.ToString.Trim.TrimEnd(";"c)
                fontNameBuf.Clear()
            End If
            If ending.Target IsNot Nothing AndAlso ending.Target IsNot st.Target AndAlso ending.Dest = "hf" Then
                ' a header or footer ends: its last paragraph takes the paragraph format in effect
                ending.Target.Paras(ending.Target.Paras.Count - 1) = ending.Para.Clone
            End If
        End Sub

        Private groupKind As String = ""

        Private Sub ReadControl()
            pos += 1
            If pos >= src.Length Then Return
            Dim c = src(pos)
            If Not Char.IsLetter(c) OrElse AscW(c) > 127 Then
                pos += 1
                Select Case c
                    Case "\"c, "{"c, "}"c
                        Emit(c)
                    Case "~"c
                        Emit(ChrW(&HA0))
                    Case "_"c
                        Emit(ChrW(&H2011))
                    Case "-"c
                        ' optional hyphen: not kept
                    Case "*"c
                        st.Skip = True
                        pendingStar = True
                        Return
                    Case "'"c
                        If pos + 2 <= src.Length Then
                            Dim b As Integer
                            If Integer.TryParse(src.Substring(pos, 2), Globalization.NumberStyles.HexNumber, Nothing, b) Then
                                pos += 2
                                Emit(ByteChar(b))
                            End If
                        End If
                    Case vbCr, vbLf
                        ControlWord("par", False, 0)
                End Select
                pendingStar = False
                Return
            End If
            Dim s = pos
            While pos < src.Length AndAlso Char.IsLetter(src(pos)) AndAlso AscW(src(pos)) < 128
                pos += 1
            End While
            Dim word = src.Substring(s, pos - s)
            Dim hasNum = False
            Dim num = 0
            If pos < src.Length AndAlso (src(pos) = "-"c OrElse Char.IsDigit(src(pos))) Then
                Dim ns = pos
                pos += 1
                While pos < src.Length AndAlso Char.IsDigit(src(pos))
                    pos += 1
                End While
                hasNum = Integer.TryParse(src.Substring(ns, pos - ns), num)
            End If
            If pos < src.Length AndAlso src(pos) = " "c Then pos += 1
            ControlWord(word, hasNum, num)
            pendingStar = False
        End Sub

        Private pendingStar As Boolean

        Private Shared Function ByteChar(b As Integer) As Char
            If b >= &H80 AndAlso b <= &H9F Then Return Cp1252Extra(b - &H80)
            Return ChrW(b)
        End Function

        Private Sub ControlWord(word As String, hasNum As Boolean, num As Integer)
            Dim n = If(hasNum, num, 1)
            If pendingStar Then
                ' {\*\xxx ...}: only this control's own groups are read
                If word = "nzstp" OrElse word = "nzframe" Then
                    st.Skip = False
                    st.Dest = "nz"
                    groupKind = word
                    groupText = New StringBuilder
                End If
                Return
            End If
            Select Case word
                ' destinations
                Case "fonttbl"
                    st.Dest = "fonttbl"
                Case "colortbl"
                    st.Dest = "colortbl"
                Case "stylesheet", "info", "pict", "object", "listtable", "listoverridetable", "revtbl", "rsidtbl", "generator",
                     "xmlnstbl", "themedata", "colorschememapping", "latentstyles", "datastore", "fldinst", "bkmkstart", "bkmkend",
                     "footnote", "annotation", "shp", "shpinst", "nonshppict", "background", "filetbl", "pgdsctbl"
                    st.Skip = True
                Case "header", "headerr", "headerl", "headerf", "footer", "footerr", "footerl", "footerf"
                    Dim t As HeaderFooterType
                    Select Case word
                        Case "header", "headerr" : t = HeaderFooterType.Header
                        Case "headerf" : t = HeaderFooterType.FirstPageHeader
                        Case "headerl" : t = HeaderFooterType.Header
                        Case "footer", "footerr" : t = HeaderFooterType.Footer
                        Case "footerf" : t = HeaderFooterType.FooterFirst
                        Case Else : t = HeaderFooterType.FooterEven
                    End Select
                    Dim m As New DocModel With {.DefaultChar = main.DefaultChar}
                    headers.Add(Tuple.Create(sectionStarts.Count, t, m))
                    st.Target = m
                    st.Dest = "hf"
                    st.Para = New ParaData
                ' document
                Case "deff"
                    defFont = num
                    st.Font = num
                Case "uc"
                    st.Uc = num
                Case "u"
                    Dim code = If(num < 0, num + 65536, num)
                    Emit(ChrW(code))
                    skipChars = st.Uc
                ' colour table
                Case "red"
                    colR = num : colHas = True
                Case "green"
                    colG = num : colHas = True
                Case "blue"
                    colB = num : colHas = True
                ' characters
                Case "plain"
                    st.Font = defFont : st.HalfPoints = 24 : st.Bold = False : st.Italic = False : st.Strike = False
                    st.Underline = FontUnderlineStyle.None : st.Fore = 0 : st.Back = 0
                Case "f"
                    st.Font = num
                Case "fs"
                    st.HalfPoints = If(hasNum, num, 24)
                Case "b"
                    st.Bold = (n <> 0)
                Case "i"
                    st.Italic = (n <> 0)
                Case "strike", "striked"
                    st.Strike = (n <> 0)
                Case "ul", "ulw", "uldb", "ulwave", "uld", "uldashd", "uldashdd", "ulhwave", "ulldash", "ulthd", "ulthdash", "ulthdashd", "ulthdashdd", "ulthldash", "ululdbwave"
                    st.Underline = If(n <> 0, FontUnderlineStyle.Single, FontUnderlineStyle.None)
                Case "ulth"
                    st.Underline = If(n <> 0, FontUnderlineStyle.ThickSingleLine, FontUnderlineStyle.None)
                Case "uldash"
                    st.Underline = If(n <> 0, FontUnderlineStyle.Dash, FontUnderlineStyle.None)
                Case "ulnone"
                    st.Underline = FontUnderlineStyle.None
                Case "cf"
                    st.Fore = num
                Case "cb", "highlight", "chcbpat"
                    st.Back = num
                ' paragraphs
                Case "pard"
                    st.Para = New ParaData
                Case "ql"
                    st.Para.Alignment = HorizontalAlignment.Left
                Case "qc"
                    st.Para.Alignment = HorizontalAlignment.Center
                Case "qr"
                    st.Para.Alignment = HorizontalAlignment.Right
                Case "qj"
                    st.Para.Alignment = HorizontalAlignment.Justify
                Case "li"
                    ' LeftIndent (first line) = li + fi, HangingIndent = -fi
                    Dim fi = -If(st.Para.HangingIndent, 0)
                    st.Para.LeftIndent = num + fi
                    st.Para.HangingIndent = -fi
                Case "fi"
                    Dim li = If(st.Para.LeftIndent, 0) + If(st.Para.HangingIndent, 0)
                    st.Para.HangingIndent = -num
                    st.Para.LeftIndent = li + num
                Case "sb"
                    st.Para.TopDistance = num
                Case "sa"
                    st.Para.BottomDistance = num
                Case "sl"
                    If num <> 0 Then st.Para.LineSpacing = CInt(Math.Round(Math.Abs(num) * 100.0 / 240))
                ' breaks and special characters
                Case "par", "line", "row", "page"
                    If Not st.Skip AndAlso st.Target IsNot Nothing AndAlso st.Dest <> "fonttbl" AndAlso st.Dest <> "colortbl" AndAlso st.Dest <> "nz" Then FinishParagraph(st.Target, False, If(word = "page", ChrW(12), vbLf))
                Case "sect"
                    If Not st.Skip AndAlso st.Target Is main Then
                        FinishParagraph(main, False)
                        sectionStarts.Add(main.Text.Length)
                    End If
                Case "tab", "cell"
                    Emit(vbTab)
                Case "emdash" : Emit(ChrW(&H2014))
                Case "endash" : Emit(ChrW(&H2013))
                Case "lquote" : Emit(ChrW(&H2018))
                Case "rquote" : Emit(ChrW(&H2019))
                Case "ldblquote" : Emit(ChrW(&H201C))
                Case "rdblquote" : Emit(ChrW(&H201D))
                Case "bullet" : Emit(ChrW(&H2022))
                Case "emspace", "enspace", "qmspace" : Emit(" "c)
            End Select
        End Sub
    End Class

End Namespace
