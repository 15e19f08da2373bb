' Stand-in for the outside library NorvoZo (proofing part), which can't be had here.
' The word lists behind the spell checker: the user dictionary (a text file, first line
' "SET <encoding>", then one word a line), an OpenOffice/Hunspell dictionary (read by the
' WeCantSpell.Hunspell package), a hyphenation list (Liang patterns of a hyph_xx_XX.dic file,
' such as Debian's hyphen-de) and a synonym list (a MyThes thesaurus .idx/.dat, such as Debian's
' mythes-de); the settings enumerations; the event arguments of the user dictionary.
Imports System.Globalization
Imports WeCantSpell.Hunspell

Namespace NorvoZo.Proofing.TXSpell

    ''' <summary>Kinds of words the checker does not flag (RepeatedWords: a word repeated right after itself is flagged).</summary>
    <Flags>
    Public Enum IgnoreWordSettings
        Numbers = 1
        Uppercase = 2
        InternetWebAddress = 4
        EMailAddress = 8
        RepeatedWords = 16
    End Enum

    ''' <summary>
    ''' Case rules (the project stores these values): Uppercase (4) checks words written in capitals
    ''' in their ordinary case, MixedCase (8) leaves words with capitals inside alone,
    ''' NumbersWithLetter (32) leaves words of letters and digits alone, SingleCharacter (64) single
    ''' letters.
    ''' </summary>
    <Flags>
    Public Enum IgnoreCaseSettings
        Uppercase = 4
        MixedCase = 8
        NumbersWithLetter = 32
        SingleCharacter = 64
    End Enum

End Namespace

Namespace NorvoZo.Proofing

    ''' <summary>The user's own words, kept in a text file ("SET iso-8859-1", then one word a line).</summary>
    Public Class UserDictionary
        Friend ReadOnly Words As New List(Of String)
        Private ReadOnly lookup As New HashSet(Of String)(StringComparer.Ordinal)
        Friend ReadOnly FilePath As String

        Public Sub New(path As String)
            FilePath = path
            If File.Exists(path) Then
                Dim bytes = File.ReadAllBytes(path)
                Dim enc = EncodingOf(bytes)
                Dim first = True
                For Each line In enc.GetString(bytes).Split({vbCrLf, vbLf, vbCr}, StringSplitOptions.None)
                    Dim w = line.Trim(" "c, vbTab, ChrW(&HFEFF))
                    If first AndAlso w.StartsWith("SET ", StringComparison.OrdinalIgnoreCase) Then
                        first = False
                        Continue For
                    End If
                    first = False
                    If w.IndexOf("/"c) > 0 Then w = w.Substring(0, w.IndexOf("/"c))
                    If w <> "" AndAlso lookup.Add(w) Then Words.Add(w)
                Next
            End If
        End Sub

        ''' <summary>The encoding named on the "SET" line (UTF-8 without one).</summary>
        Private Shared Function EncodingOf(bytes As Byte()) As Encoding
            Dim head = Encoding.ASCII.GetString(bytes, 0, Math.Min(bytes.Length, 40))
            If head.StartsWith("SET ", StringComparison.OrdinalIgnoreCase) Then
                Dim name = head.Substring(4).Split({vbCr, vbLf}, StringSplitOptions.None)(0).Trim
                Try
                    Return Encoding.GetEncoding(name.Replace("ISO8859", "iso-8859"))
                Catch ex As Exception
                End Try
            End If
            Return New UTF8Encoding(False)
        End Function

        Public Property Name As String = ""
        Public Property IsEditable As Boolean = True
        Public Property IsGetSuggestionsEnabled As Boolean = True
        Public Property IsSpellCheckingEnabled As Boolean = True
        Public Property Language As CultureInfo = CultureInfo.CurrentCulture

        Friend Function Contains(word As String) As Boolean
            Return lookup.Contains(word)
        End Function

        Friend Function AddWord(word As String) As Boolean
            If String.IsNullOrWhiteSpace(word) OrElse Not lookup.Add(word) Then Return False
            Words.Add(word)
            Return True
        End Function

        Friend Function RemoveWord(word As String) As Boolean
            If Not lookup.Remove(word) Then Return False
            Words.Remove(word)
            Return True
        End Function

        ''' <summary>Writes the words to path, in ISO-8859-1 under the "SET iso-8859-1" line.</summary>
        Public Sub Save(path As String)
            Dim sb As New StringBuilder
            sb.Append("SET iso-8859-1").Append(vbCrLf)
            For Each w In Words
                sb.Append(w).Append(vbCrLf)
            Next
            File.WriteAllText(path, sb.ToString, Encoding.GetEncoding(28591))
        End Sub
    End Class

    ''' <summary>A Hunspell (OpenOffice) dictionary file with its .aff next to it.</summary>
    Public Class OpenOfficeDictionary
        Friend ReadOnly List As WordList

        Public Sub New(path As String)
            List = WordList.CreateFromFiles(path)
        End Sub

        Public Property IsSpellCheckingEnabled As Boolean = True
    End Class

    ''' <summary>Hyphenation patterns of one language (a hyph_xx_XX.dic file), with the limits for hyphenating.</summary>
    Public Class HyphenationList
        Private ReadOnly patterns As New Dictionary(Of String, Integer())
        Private maxLen As Integer
        Private ReadOnly lang As CultureInfo

        Public Sub New(path As String)
            Dim bytes = File.ReadAllBytes(path)
            Dim firstLine = Encoding.ASCII.GetString(bytes, 0, Math.Min(bytes.Length, 30)).Split({vbCr, vbLf}, StringSplitOptions.None)(0).Trim
            Dim enc As Encoding
            Try
                enc = If(firstLine.ToUpperInvariant.Contains("UTF-8"), Encoding.UTF8, Encoding.GetEncoding(firstLine.Replace("ISO8859", "iso-8859")))
            Catch ex As Exception
                enc = Encoding.GetEncoding(28591)
            End Try
            Dim lines = enc.GetString(bytes).Split({vbCrLf, vbLf}, StringSplitOptions.None)
            For i = 1 To lines.Length - 1
                Dim l = lines(i).Trim
                If l = "" OrElse l.StartsWith("#") OrElse l.StartsWith("%") OrElse l.Contains("/") Then Continue For
                If Char.IsUpper(l(0)) AndAlso l.Contains(" ") Then
                    ' settings such as LEFTHYPHENMIN 2
                    Dim a = l.Split(" "c)
                    Dim v As Integer
                    If a(0) = "LEFTHYPHENMIN" AndAlso Integer.TryParse(a(1), v) Then MinCharsAtWordBegin = v
                    If a(0) = "RIGHTHYPHENMIN" AndAlso Integer.TryParse(a(1), v) Then MinCharsAtWordEnd = v
                    Continue For
                End If
                If l = "NEXTLEVEL" Then Continue For
                Dim letters As New StringBuilder
                Dim digits As New List(Of Integer) From {0}
                For Each c In l
                    If Char.IsDigit(c) Then
                        digits(digits.Count - 1) = AscW(c) - 48
                    Else
                        letters.Append(Char.ToLowerInvariant(c))
                        digits.Add(0)
                    End If
                Next
                Dim key = letters.ToString
                Dim old As Integer() = Nothing
                If patterns.TryGetValue(key, old) Then
                    For k = 0 To Math.Min(old.Length, digits.Count) - 1
                        digits(k) = Math.Max(digits(k), old(k))
                    Next
                End If
                patterns(key) = digits.ToArray
                maxLen = Math.Max(maxLen, key.Length)
            Next
            ' hyph_de_DE.dic -> de-DE
            Dim n = IO.Path.GetFileNameWithoutExtension(path)
            If n.StartsWith("hyph_", StringComparison.OrdinalIgnoreCase) Then n = n.Substring(5)
            Try
                lang = CultureInfo.GetCultureInfo(n.Replace("_", "-"))
            Catch ex As Exception
                lang = CultureInfo.InvariantCulture
            End Try
        End Sub

        Public ReadOnly Property Language As CultureInfo
            Get
                Return lang
            End Get
        End Property

        Public Property MinCharsAtWordBegin As Integer = 2
        Public Property MinCharsAtWordEnd As Integer = 2
        Public Property HyphenateCapitalizedWords As Boolean = True
        Public Property MinSyllablesBeforeCompoundHyphenationPoint As Integer = 1
        Public Property MinSyllablesAfterCompoundHyphenationPoint As Integer = 1
        Public Property UseOnlyCompoundHyphenationPoints As Boolean

        ''' <summary>Positions inside the word after which it may be hyphenated.</summary>
        Friend Function Hyphenate(word As String) As List(Of Integer)
            Dim r As New List(Of Integer)
            If String.IsNullOrEmpty(word) Then Return r
            If Not HyphenateCapitalizedWords AndAlso Char.IsUpper(word(0)) Then Return r
            Dim w = "." & word.ToLowerInvariant & "."
            Dim pts(w.Length) As Integer
            For i = 0 To w.Length - 1
                For j = 1 To Math.Min(maxLen, w.Length - i)
                    Dim p As Integer() = Nothing
                    If patterns.TryGetValue(w.Substring(i, j), p) Then
                        For k = 0 To p.Length - 1
                            pts(i + k) = Math.Max(pts(i + k), p(k))
                        Next
                    End If
                Next
            Next
            ' pts(i + 1) odd: a break after character i of the word
            For i = Math.Max(1, MinCharsAtWordBegin) To word.Length - Math.Max(1, MinCharsAtWordEnd)
                If pts(i + 1) Mod 2 = 1 Then r.Add(i)
            Next
            Return r
        End Function
    End Class

    ''' <summary>A thesaurus (MyThes .idx/.dat pair), found by its name.</summary>
    Public Class SynonymList
        Private ReadOnly listName As String
        Private index As Dictionary(Of String, List(Of Long))
        Private datPath As String

        Public Sub New(name As String)
            listName = If(name, "")
        End Sub

        Public Property IsCreateSynonymsEnabled As Boolean = True

        Public Overrides Function ToString() As String
            Return listName
        End Function

        ''' <summary>Folders searched for thesaurus files.</summary>
        Friend Shared Function Folders() As List(Of String)
            Dim r As New List(Of String)
            For Each b In TXSpellChecker.BaseFolders
                r.Add(IO.Path.Combine(b, "SynonymLists"))
                r.Add(IO.Path.Combine(b, "Dictionaries"))
            Next
            r.Add("/usr/share/mythes")
            Return r
        End Function

        Private Sub LoadIndex()
            If index IsNot Nothing Then Return
            index = New Dictionary(Of String, List(Of Long))(StringComparer.Ordinal)
            For Each d In Folders()
                Dim idx = IO.Path.Combine(d, listName & ".idx")
                Dim dat = IO.Path.Combine(d, listName & ".dat")
                If Not File.Exists(idx) OrElse Not File.Exists(dat) Then Continue For
                datPath = dat
                Dim lines = File.ReadAllLines(idx, Encoding.UTF8)
                For i = 2 To lines.Length - 1
                    Dim bar = lines(i).LastIndexOf("|"c)
                    If bar <= 0 Then Continue For
                    Dim off As Long
                    If Not Long.TryParse(lines(i).Substring(bar + 1), off) Then Continue For
                    Dim key = lines(i).Substring(0, bar)
                    Dim l As List(Of Long) = Nothing
                    If Not index.TryGetValue(key, l) Then
                        l = New List(Of Long)
                        index(key) = l
                    End If
                    l.Add(off)
                Next
                Exit For
            Next
        End Sub

        ''' <summary>The meanings of a term: (part of speech, entries).</summary>
        Friend Function Lookup(term As String) As List(Of Tuple(Of String, String()))
            Dim r As New List(Of Tuple(Of String, String()))
            LoadIndex()
            Dim offs As List(Of Long) = Nothing
            If datPath Is Nothing OrElse Not index.TryGetValue(term.ToLowerInvariant, offs) Then Return r
            Dim seen As New HashSet(Of String)
            Using fs = File.OpenRead(datPath)
                For Each off In offs
                    fs.Position = off
                    Dim head = ReadLine(fs)
                    Dim cnt As Integer
                    If Not Integer.TryParse(head.Substring(head.LastIndexOf("|"c) + 1), cnt) Then Continue For
                    For k = 1 To cnt
                        Dim l = ReadLine(fs)
                        If Not seen.Add(l) Then Continue For
                        Dim a = l.Split("|"c)
                        Dim pos = a(0).Trim("(", ")", " ")
                        r.Add(Tuple.Create(If(pos = "-" OrElse pos = "", Nothing, pos), a.Skip(1).Where(Function(s) s.Trim <> "").ToArray))
                    Next
                Next
            End Using
            Return r
        End Function

        Private Shared Function ReadLine(fs As Stream) As String
            Dim bytes As New List(Of Byte)
            Dim b = fs.ReadByte()
            While b >= 0 AndAlso b <> 10
                If b <> 13 Then bytes.Add(CByte(b))
                b = fs.ReadByte()
            End While
            Return Encoding.UTF8.GetString(bytes.ToArray)
        End Function
    End Class

    ''' <summary>Synonyms of one meaning of a term.</summary>
    Public Class SynonymGroup
        Friend Sub New(partOfSpeech As String, synonyms As Synonym())
            Me.PartOfSpeech = partOfSpeech
            Me.Synonyms = synonyms
        End Sub

        Public ReadOnly Property PartOfSpeech As String
        Public ReadOnly Property Synonyms As Synonym()
    End Class

    ''' <summary>A synonym: Text as listed (with notes such as "(ugs.)"), Name the bare word.</summary>
    Public Class Synonym
        Friend Sub New(text As String)
            Me.Text = text.Trim
            Dim n = Text
            While n.Contains("(") AndAlso n.IndexOf(")"c, n.IndexOf("("c)) > 0
                Dim a = n.IndexOf("("c)
                n = n.Remove(a, n.IndexOf(")"c, a) - a + 1)
            End While
            Name = String.Join(" ", n.Split({" "c}, StringSplitOptions.RemoveEmptyEntries))
        End Sub

        Public ReadOnly Property Text As String
        Public ReadOnly Property Name As String
    End Class

    Public Class UserDictionaryWordAddedEventArgs
        Inherits EventArgs

        Friend Sub New(dic As UserDictionary, word As String)
            UserDictionary = dic
            Me.Word = word
        End Sub

        Public ReadOnly Property UserDictionary As UserDictionary
        Friend ReadOnly Word As String
    End Class

    Public Class UserDictionaryWordRemovedEventArgs
        Inherits EventArgs

        Friend Sub New(dic As UserDictionary, word As String)
            UserDictionary = dic
            Me.Word = word
        End Sub

        Public ReadOnly Property UserDictionary As UserDictionary
        Friend ReadOnly Word As String
    End Class

End Namespace
