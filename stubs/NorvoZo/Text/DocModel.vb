' Stand-in for the outside library NorvoZo (rich-text editor), which can't be had here.
' The document model behind the text control, its headers, footers and text frames: the text
' (a paragraph break is one position, "\n"; a page break is a form feed and ends its paragraph
' too), a character format for every position and a format for every paragraph. RTF, HTML and PDF
' are written from it, so no formatting depends on what Mono's RichTextBox can keep.
Namespace NorvoZo

    ''' <summary>Formatting of one character; immutable and shared between characters.</summary>
    Friend NotInheritable Class CharFormat
        Friend ReadOnly FontName As String
        Friend ReadOnly Size As Integer            ' twips (points x 20)
        Friend ReadOnly Bold As Boolean
        Friend ReadOnly Italic As Boolean
        Friend ReadOnly Strikeout As Boolean
        Friend ReadOnly Underline As FontUnderlineStyle
        Friend ReadOnly ForeColor As Color
        Friend ReadOnly BackColor As Color         ' Color.Empty or Transparent: no background

        Friend Sub New(fontName As String, size As Integer, bold As Boolean, italic As Boolean, strikeout As Boolean,
                       underline As FontUnderlineStyle, foreColor As Color, backColor As Color)
            Me.FontName = If(String.IsNullOrEmpty(fontName), "Arial", fontName)
            Me.Size = If(size > 0, size, 240)
            Me.Bold = bold
            Me.Italic = italic
            Me.Strikeout = strikeout
            Me.Underline = NormalUnderline(underline)
            Me.ForeColor = If(foreColor.IsEmpty, Color.Black, foreColor)
            Me.BackColor = If(backColor.IsEmpty OrElse backColor.A = 0, Color.Empty, backColor)
        End Sub

        Friend Shared Function FromFont(f As Font) As CharFormat
            If f Is Nothing Then Return New CharFormat("Arial", 240, False, False, False, FontUnderlineStyle.None, Color.Black, Color.Empty)
            Dim name = If(String.IsNullOrEmpty(f.OriginalFontName), f.Name, f.OriginalFontName)
            Return New CharFormat(name, CInt(Math.Round(f.SizeInPoints * 20)), f.Bold, f.Italic, f.Strikeout,
                                  If(f.Underline, FontUnderlineStyle.Single, FontUnderlineStyle.None), Color.Black, Color.Empty)
        End Function

        ''' <summary>Any value that is not a known underline style means no underline.</summary>
        Friend Shared Function NormalUnderline(u As FontUnderlineStyle) As FontUnderlineStyle
            Select Case u
                Case FontUnderlineStyle.Single, FontUnderlineStyle.ThickSingleLine, FontUnderlineStyle.Dash, FontUnderlineStyle.SingleAccounting
                    Return u
                Case Else
                    Return FontUnderlineStyle.None
            End Select
        End Function

        Friend ReadOnly Property HasBack As Boolean
            Get
                Return Not BackColor.IsEmpty
            End Get
        End Property

        Friend Function WithFontName(v As String) As CharFormat
            Return New CharFormat(v, Size, Bold, Italic, Strikeout, Underline, ForeColor, BackColor)
        End Function
        Friend Function WithSize(v As Integer) As CharFormat
            Return New CharFormat(FontName, v, Bold, Italic, Strikeout, Underline, ForeColor, BackColor)
        End Function
        Friend Function WithBold(v As Boolean) As CharFormat
            Return New CharFormat(FontName, Size, v, Italic, Strikeout, Underline, ForeColor, BackColor)
        End Function
        Friend Function WithItalic(v As Boolean) As CharFormat
            Return New CharFormat(FontName, Size, Bold, v, Strikeout, Underline, ForeColor, BackColor)
        End Function
        Friend Function WithStrikeout(v As Boolean) As CharFormat
            Return New CharFormat(FontName, Size, Bold, Italic, v, Underline, ForeColor, BackColor)
        End Function
        Friend Function WithUnderline(v As FontUnderlineStyle) As CharFormat
            Return New CharFormat(FontName, Size, Bold, Italic, Strikeout, v, ForeColor, BackColor)
        End Function
        Friend Function WithForeColor(v As Color) As CharFormat
            Return New CharFormat(FontName, Size, Bold, Italic, Strikeout, Underline, v, BackColor)
        End Function
        Friend Function WithBackColor(v As Color) As CharFormat
            Return New CharFormat(FontName, Size, Bold, Italic, Strikeout, Underline, ForeColor, v)
        End Function

        Friend ReadOnly Property Style As FontStyle
            Get
                Dim s As FontStyle = FontStyle.Regular
                If Bold Then s = s Or FontStyle.Bold
                If Italic Then s = s Or FontStyle.Italic
                If Strikeout Then s = s Or FontStyle.Strikeout
                If Underline <> FontUnderlineStyle.None Then s = s Or FontStyle.Underline
                Return s
            End Get
        End Property

        Public Overrides Function Equals(obj As Object) As Boolean
            Dim o = TryCast(obj, CharFormat)
            If o Is Nothing Then Return False
            Return o.FontName = FontName AndAlso o.Size = Size AndAlso o.Bold = Bold AndAlso o.Italic = Italic AndAlso
                   o.Strikeout = Strikeout AndAlso o.Underline = Underline AndAlso o.ForeColor.ToArgb = ForeColor.ToArgb AndAlso
                   o.BackColor.ToArgb = BackColor.ToArgb AndAlso o.BackColor.IsEmpty = BackColor.IsEmpty
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return FontName.GetHashCode Xor Size Xor (If(Bold, 1, 0) + If(Italic, 2, 0) + If(Strikeout, 4, 0)) Xor ForeColor.ToArgb Xor (BackColor.ToArgb << 3)
        End Function
    End Class

    ''' <summary>
    ''' Formatting of one paragraph. A value that is Nothing was never set for this paragraph and
    ''' comes from the document's default paragraph format.
    ''' </summary>
    Friend NotInheritable Class ParaData
        Friend Alignment As HorizontalAlignment?
        Friend LeftIndent As Integer?          ' twips, position of the first line
        Friend HangingIndent As Integer?       ' twips, added for the lines after the first
        Friend TopDistance As Integer?         ' twips
        Friend BottomDistance As Integer?      ' twips
        Friend LineSpacing As Integer?         ' percent

        Friend Function Clone() As ParaData
            Return DirectCast(MemberwiseClone(), ParaData)
        End Function

        ''' <summary>The values in effect: own values, else the default's.</summary>
        Friend Function Effective(def As ParaData) As ParaData
            Dim r As New ParaData
            r.Alignment = If(Alignment, If(def.Alignment, HorizontalAlignment.Left))
            r.LeftIndent = If(LeftIndent, If(def.LeftIndent, 0))
            r.HangingIndent = If(HangingIndent, If(def.HangingIndent, 0))
            r.TopDistance = If(TopDistance, If(def.TopDistance, 0))
            r.BottomDistance = If(BottomDistance, If(def.BottomDistance, 0))
            r.LineSpacing = If(LineSpacing, If(def.LineSpacing, 100))
            Return r
        End Function
    End Class

    ''' <summary>Text, character formats and paragraph formats of one text part.</summary>
    Friend NotInheritable Class DocModel
        Friend ReadOnly Text As New StringBuilder
        Friend ReadOnly Fmt As New List(Of CharFormat)
        Friend ReadOnly Paras As New List(Of ParaData) From {New ParaData}
        Friend DefaultChar As CharFormat = New CharFormat("Arial", 240, False, False, False, FontUnderlineStyle.None, Color.Black, Color.Empty)
        Friend DefaultPara As New ParaData With {.Alignment = HorizontalAlignment.Left, .LeftIndent = 0, .HangingIndent = 0,
                                                 .TopDistance = 0, .BottomDistance = 0, .LineSpacing = 100}

        ''' <summary>Called after every text change: position, removed length, inserted length.</summary>
        Friend TextChangedCallback As Action(Of Integer, Integer, Integer)

        Friend ReadOnly Property Length As Integer
            Get
                Return Text.Length
            End Get
        End Property

        Friend Function GetText() As String
            Return Text.ToString
        End Function

        Friend Function GetText(start As Integer, len As Integer) As String
            Clamp(start, len)
            Return Text.ToString(start, len)
        End Function

        Friend Sub Clamp(ByRef start As Integer, ByRef len As Integer)
            If start < 0 Then start = 0
            If start > Text.Length Then start = Text.Length
            If len < 0 Then len = 0
            If start + len > Text.Length Then len = Text.Length - start
        End Sub

        ''' <summary>Normalises line ends: CR LF and CR become one paragraph break.</summary>
        Friend Shared Function NormalizeBreaks(s As String) As String
            If s Is Nothing Then Return ""
            Return s.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Replace(ChrW(&HB), vbLf)
        End Function

        ''' <summary>The format text inserted at pos takes: that of the character before it, else the one after it.</summary>
        Friend Function FormatAt(pos As Integer) As CharFormat
            If Fmt.Count = 0 Then Return DefaultChar
            If pos > 0 AndAlso pos <= Fmt.Count AndAlso Text(pos - 1) <> vbLf Then Return Fmt(pos - 1)
            If pos < Fmt.Count Then Return Fmt(pos)
            Return Fmt(Fmt.Count - 1)
        End Function

        Friend Function ParaIndexAt(pos As Integer) As Integer
            Dim n As Integer = 0
            Dim lim = Math.Min(pos, Text.Length)
            For i = 0 To lim - 1
                If Text(i) = vbLf OrElse Text(i) = ChrW(12) Then n += 1
            Next
            Return n
        End Function

        ''' <summary>Start positions of all paragraphs.</summary>
        Friend Function ParaStarts() As List(Of Integer)
            Dim r As New List(Of Integer) From {0}
            For i = 0 To Text.Length - 1
                If Text(i) = vbLf OrElse Text(i) = ChrW(12) Then r.Add(i + 1)
            Next
            Return r
        End Function

        ''' <summary>Replaces len characters at start with s (breaks normalised) in format f.</summary>
        Friend Sub Replace(start As Integer, len As Integer, s As String, f As CharFormat)
            Clamp(start, len)
            s = NormalizeBreaks(s)
            Dim p = ParaIndexAt(start)
            ' removed paragraph breaks join paragraphs: the first keeps its format
            Dim removedBreaks = 0
            For i = start To start + len - 1
                If Text(i) = vbLf OrElse Text(i) = ChrW(12) Then removedBreaks += 1
            Next
            If len > 0 Then
                Text.Remove(start, len)
                Fmt.RemoveRange(start, len)
                If removedBreaks > 0 Then Paras.RemoveRange(p + 1, removedBreaks)
            End If
            If s.Length > 0 Then
                Text.Insert(start, s)
                Fmt.InsertRange(start, Enumerable.Repeat(f, s.Length))
                Dim added = 0
                For Each c In s
                    If c = vbLf OrElse c = ChrW(12) Then added += 1
                Next
                ' a split paragraph: the new ones take the format of the one split
                For k = 1 To added
                    Paras.Insert(p + 1, Paras(p).Clone)
                Next
            End If
            If TextChangedCallback IsNot Nothing Then TextChangedCallback(start, len, s.Length)
        End Sub

        ''' <summary>Inserts a whole model (text with its formats and paragraph formats) at pos.</summary>
        Friend Sub InsertModel(pos As Integer, m As DocModel)
            If pos < 0 Then pos = 0
            If pos > Text.Length Then pos = Text.Length
            Dim p = ParaIndexAt(pos)
            Dim starts = ParaStarts()
            Dim ps = starts(p)
            Dim pe = If(p + 1 < starts.Count, starts(p + 1) - 1, Text.Length)
            Dim headEmpty = (pos = ps)
            Dim tailEmpty = (pos = pe)
            Dim orig = Paras(p)
            Text.Insert(pos, m.Text.ToString)
            Fmt.InsertRange(pos, m.Fmt)
            Dim k = m.Paras.Count - 1
            If k = 0 Then
                ' joins paragraph p; an empty p takes the format of what comes in
                If headEmpty AndAlso tailEmpty Then Paras(p) = m.Paras(0).Clone
            Else
                Paras(p) = If(headEmpty, m.Paras(0).Clone, orig)
                For j = 1 To k - 1
                    Paras.Insert(p + j, m.Paras(j).Clone)
                Next
                Paras.Insert(p + k, If(tailEmpty, m.Paras(k).Clone, orig.Clone))
            End If
            If TextChangedCallback IsNot Nothing Then TextChangedCallback(pos, 0, m.Text.Length)
        End Sub

        Friend Sub Clear()
            Dim n = Text.Length
            Text.Clear()
            Fmt.Clear()
            Paras.Clear()
            Paras.Add(New ParaData)
            If TextChangedCallback IsNot Nothing AndAlso n > 0 Then TextChangedCallback(0, n, 0)
        End Sub

        ''' <summary>Applies a change to the formats of the characters in a range.</summary>
        Friend Sub ApplyChar(start As Integer, len As Integer, change As Func(Of CharFormat, CharFormat))
            Clamp(start, len)
            Dim cache As New Dictionary(Of CharFormat, CharFormat)
            For i = start To start + len - 1
                Dim o = Fmt(i)
                Dim n As CharFormat = Nothing
                If Not cache.TryGetValue(o, n) Then
                    n = change(o)
                    cache(o) = n
                End If
                Fmt(i) = n
            Next
        End Sub

        ''' <summary>Indices of the paragraphs a range touches.</summary>
        Friend Sub ParaRange(start As Integer, len As Integer, ByRef first As Integer, ByRef last As Integer)
            Clamp(start, len)
            first = ParaIndexAt(start)
            last = first
            For i = start To start + len - 1
                If (Text(i) = vbLf OrElse Text(i) = ChrW(12)) AndAlso i < start + len - 1 Then last += 1
            Next
        End Sub

        Friend Function Clone() As DocModel
            Dim m As New DocModel
            m.Text.Append(Text.ToString)
            m.Fmt.AddRange(Fmt)
            m.Paras.Clear()
            For Each p In Paras
                m.Paras.Add(p.Clone)
            Next
            m.DefaultChar = DefaultChar
            m.DefaultPara = DefaultPara.Clone
            Return m
        End Function

        ''' <summary>A copy of the range [start, start+len) as a model of its own.</summary>
        Friend Function SubModel(start As Integer, len As Integer) As DocModel
            Clamp(start, len)
            Dim m As New DocModel
            m.DefaultChar = DefaultChar
            m.DefaultPara = DefaultPara.Clone
            m.Text.Append(Text.ToString(start, len))
            m.Fmt.AddRange(Fmt.GetRange(start, len))
            Dim f, l As Integer
            ParaRange(start, len, f, l)
            m.Paras.Clear()
            For i = f To f + m.ParaStarts.Count - 1
                m.Paras.Add(Paras(Math.Min(i, Paras.Count - 1)).Clone)
            Next
            Return m
        End Function

        ''' <summary>Effective format of paragraph i.</summary>
        Friend Function ParaEffective(i As Integer) As ParaData
            If i < 0 Then i = 0
            If i >= Paras.Count Then i = Paras.Count - 1
            Return Paras(i).Effective(DefaultPara)
        End Function

        ''' <summary>Runs of equal format inside a range: (start, length, format).</summary>
        Friend Iterator Function Runs(start As Integer, len As Integer) As IEnumerable(Of Tuple(Of Integer, Integer, CharFormat))
            Clamp(start, len)
            Dim i = start
            Dim e = start + len
            While i < e
                Dim f = Fmt(i)
                Dim j = i + 1
                While j < e AndAlso Fmt(j) Is f
                    j += 1
                End While
                ' equal formats held in different objects belong to the same run as well
                While j < e AndAlso Fmt(j).Equals(f)
                    j += 1
                End While
                Yield Tuple.Create(i, j - i, f)
                i = j
            End While
        End Function
    End Class

End Namespace
