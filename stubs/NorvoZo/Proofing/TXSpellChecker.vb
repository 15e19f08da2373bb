' Stand-in for the outside library NorvoZo (proofing part), which can't be had here.
' The spell checker component: the main dictionary (Language, a Hunspell .dic such as Debian's
' de_DE_frami.dic, checked and corrected by the WeCantSpell.Hunspell package), the user
' dictionaries, the ignore rules, hyphenation and synonym lists, and its options dialog. A text
' control with IsSpellCheckingEnabled asks it for the unknown words it underlines and for the
' suggestions of its context menu; adding a word there raises UserDictionaryWordAdded.
' The main dictionary is looked for in "Dictionaries" next to this library (and next to the
' program), then in Debian's /usr/share/hunspell.
Imports System.ComponentModel
Imports System.Globalization
Imports WeCantSpell.Hunspell

Namespace NorvoZo.Proofing

    Public Class DictionaryCollection
        Friend ReadOnly UserDictionaries As New List(Of UserDictionary)
        Friend ReadOnly OpenOffice As New List(Of OpenOfficeDictionary)
        Private ReadOnly owner As TXSpellChecker

        Friend Sub New(owner As TXSpellChecker)
            Me.owner = owner
        End Sub

        ''' <summary>Adds a user dictionary; returns its index, or -1.</summary>
        Public Function Add(dictionary As UserDictionary) As Integer
            If dictionary Is Nothing Then Return -1
            If Not UserDictionaries.Contains(dictionary) Then UserDictionaries.Add(dictionary)
            owner.SettingsChanged()
            Return UserDictionaries.IndexOf(dictionary)
        End Function

        Public Function Add(dictionary As OpenOfficeDictionary) As Integer
            If dictionary Is Nothing Then Return -1
            If Not OpenOffice.Contains(dictionary) Then OpenOffice.Add(dictionary)
            owner.SettingsChanged()
            Return UserDictionaries.Count + OpenOffice.IndexOf(dictionary)
        End Function
    End Class

    Public Class HyphenationListCollection
        Implements IEnumerable
        Friend ReadOnly Items As New List(Of HyphenationList)

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As HyphenationList
            Get
                Return Items(index)
            End Get
        End Property

        Public Sub Add(list As HyphenationList)
            If list IsNot Nothing Then Items.Add(list)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.ToList.GetEnumerator
        End Function
    End Class

    Public Class SynonymListCollection
        Implements IEnumerable
        Friend ReadOnly Items As New List(Of SynonymList)

        Public Sub Add(list As SynonymList)
            If list IsNot Nothing Then Items.Add(list)
        End Sub

        Public Sub Clear()
            Items.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.ToList.GetEnumerator
        End Function
    End Class

    Public Class TXSpellChecker
        Inherits Component

        Private mainList As WordList
        Private mLanguage As String = ""
        Private ReadOnly cache As New Dictionary(Of String, Boolean)(StringComparer.Ordinal)
        Private ReadOnly sessionIgnored As New HashSet(Of String)(StringComparer.Ordinal)
        Private mIgnoreWord As TXSpell.IgnoreWordSettings
        Private mIgnoreCase As TXSpell.IgnoreCaseSettings

        Public Sub New()
            Dictionaries = New DictionaryCollection(Me)
        End Sub

        Public Event UserDictionaryWordAdded As EventHandler(Of UserDictionaryWordAddedEventArgs)
        Public Event UserDictionaryWordRemoved As EventHandler(Of UserDictionaryWordRemovedEventArgs)
        ''' <summary>Raised when what counts as misspelt changed (text controls redraw their marks).</summary>
        Friend Event CheckingChanged As EventHandler

        Public ReadOnly Property Dictionaries As DictionaryCollection
        Public ReadOnly Property HyphenationLists As New HyphenationListCollection
        Public ReadOnly Property SynonymLists As New SynonymListCollection
        Public Property DetectableLanguageScopes As CultureInfo()
        Public Property SynonymLanguage As String = ""

        Friend Sub SettingsChanged()
            cache.Clear()
            RaiseEvent CheckingChanged(Me, EventArgs.Empty)
        End Sub

        Public Property IgnoreWord As TXSpell.IgnoreWordSettings
            Get
                Return mIgnoreWord
            End Get
            Set(value As TXSpell.IgnoreWordSettings)
                mIgnoreWord = value
                SettingsChanged()
            End Set
        End Property

        Public Property IgnoreCase As TXSpell.IgnoreCaseSettings
            Get
                Return mIgnoreCase
            End Get
            Set(value As TXSpell.IgnoreCaseSettings)
                mIgnoreCase = value
                SettingsChanged()
            End Set
        End Property

        ''' <summary>Folders next to this library and the program.</summary>
        Friend Shared Function BaseFolders() As List(Of String)
            Dim r As New List(Of String)
            Try
                r.Add(Path.GetDirectoryName(GetType(TXSpellChecker).Assembly.Location))
            Catch ex As Exception
            End Try
            Dim b = AppDomain.CurrentDomain.BaseDirectory
            If Not r.Contains(b.TrimEnd(Path.DirectorySeparatorChar)) Then r.Add(b)
            Return r
        End Function

        ''' <summary>
        ''' The main dictionary: a Hunspell .dic file (its .aff beside it), by path or by file name.
        ''' Throws when the file can't be found or read.
        ''' </summary>
        Public Property Language As String
            Get
                Return mLanguage
            End Get
            Set(value As String)
                Dim file = FindDictionary(value)
                If file Is Nothing Then Throw New FileNotFoundException("Wörterbuch " & value & " nicht gefunden.", value)
                mainList = WordList.CreateFromFiles(file)
                mLanguage = value
                SettingsChanged()
            End Set
        End Property

        Private Shared Function FindDictionary(name As String) As String
            If String.IsNullOrEmpty(name) Then Return Nothing
            If Path.IsPathRooted(name) AndAlso File.Exists(name) Then Return name
            Dim dirs As New List(Of String)
            For Each b In BaseFolders()
                dirs.Add(Path.Combine(b, "Dictionaries"))
                dirs.Add(b)
            Next
            dirs.Add("/usr/share/hunspell")
            dirs.Add("/usr/share/myspell/dicts")
            For Each d In dirs
                Dim f = Path.Combine(d, Path.GetFileName(name))
                If File.Exists(f) AndAlso File.Exists(Path.ChangeExtension(f, ".aff")) Then Return f
            Next
            Return Nothing
        End Function

        ''' <summary>Prepares the checker (the thesaurus lists are opened when used).</summary>
        Public Sub Create()
            SettingsChanged()
        End Sub

        ''' <summary>Names of the thesaurus files that can be had.</summary>
        Public ReadOnly Property AvailableSynonymLists As IEnumerable(Of String)
            Get
                Dim r As New List(Of String)
                For Each d In SynonymList.Folders()
                    If Not Directory.Exists(d) Then Continue For
                    For Each f In Directory.GetFiles(d, "*.idx")
                        Dim n = Path.GetFileNameWithoutExtension(f)
                        If File.Exists(Path.ChangeExtension(f, ".dat")) AndAlso Not r.Contains(n) Then r.Add(n)
                    Next
                Next
                Return r
            End Get
        End Property

        ''' <summary>Synonym groups of a term from a thesaurus (none for a list that is switched off).</summary>
        Public Function CreateSynonyms(term As String, list As SynonymList) As SynonymGroup()
            If list Is Nothing OrElse Not list.IsCreateSynonymsEnabled OrElse String.IsNullOrWhiteSpace(term) Then Return New SynonymGroup() {}
            Dim r As New List(Of SynonymGroup)
            For Each m In list.Lookup(term.Trim)
                Dim syns = m.Item2.Select(Function(s) New Synonym(s)).Where(Function(s) s.Name <> "").ToArray
                If syns.Length > 0 Then r.Add(New SynonymGroup(m.Item1, syns))
            Next
            Return r.ToArray
        End Function

        '-----------------------------------------------------------------------------------
        ' Checking (asked by the text control)
        '-----------------------------------------------------------------------------------

        Friend Shared Function IsWordChar(c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "-"c OrElse c = "'"c OrElse c = ChrW(&H2019)
        End Function

        ''' <summary>Whether a word counts as misspelt (word at pos of text, for the repeated-word rule).</summary>
        Friend Function IsMisspelled(word As String, text As String, pos As Integer) As Boolean
            For Each e In FindErrors(text, Math.Max(0, pos - 60), Math.Min(text.Length, pos + word.Length + 1) - Math.Max(0, pos - 60))
                If e.Item1 <= pos AndAlso pos < e.Item1 + e.Item2 Then Return True
            Next
            Return False
        End Function

        ''' <summary>The misspelt words (start, length) in a range of text.</summary>
        Friend Function FindErrors(text As String, start As Integer, len As Integer) As List(Of Tuple(Of Integer, Integer))
            Dim r As New List(Of Tuple(Of Integer, Integer))
            If start < 0 Then start = 0
            Dim e = Math.Min(text.Length, start + Math.Max(0, len))
            ' begin at the start of a chunk
            While start > 0 AndAlso Not Char.IsWhiteSpace(text(start - 1))
                start -= 1
            End While
            Dim i = start
            Dim prevWord As String = Nothing
            While i < e
                If Char.IsWhiteSpace(text(i)) Then
                    i += 1
                    Continue While
                End If
                ' a chunk: everything up to the next white space
                Dim j = i
                While j < text.Length AndAlso Not Char.IsWhiteSpace(text(j))
                    j += 1
                End While
                Dim chunk = text.Substring(i, j - i)
                Dim skipChunk = ((mIgnoreWord And TXSpell.IgnoreWordSettings.EMailAddress) <> 0 AndAlso IsMail(chunk)) OrElse
                                ((mIgnoreWord And TXSpell.IgnoreWordSettings.InternetWebAddress) <> 0 AndAlso IsWeb(chunk))
                If Not skipChunk Then
                    Dim k = i
                    While k < j
                        If Not Char.IsLetterOrDigit(text(k)) Then
                            If text(k) <> "-"c Then prevWord = If(".,;:!?".IndexOf(text(k)) >= 0, Nothing, prevWord)
                            k += 1
                            Continue While
                        End If
                        Dim m = k
                        While m < j AndAlso IsWordChar(text(m))
                            m += 1
                        End While
                        Dim w = text.Substring(k, m - k).TrimEnd("-"c, "'"c, ChrW(&H2019))
                        If w <> "" Then
                            If Not IsCorrect(w) Then
                                r.Add(Tuple.Create(k, w.Length))
                            ElseIf (mIgnoreWord And TXSpell.IgnoreWordSettings.RepeatedWords) <> 0 AndAlso prevWord IsNot Nothing AndAlso
                                   String.Equals(prevWord, w, StringComparison.OrdinalIgnoreCase) Then
                                r.Add(Tuple.Create(k, w.Length))
                            End If
                            prevWord = w
                        End If
                        k = m
                    End While
                Else
                    prevWord = Nothing
                End If
                i = j
            End While
            Return r
        End Function

        Private Shared Function IsMail(s As String) As Boolean
            Dim a = s.IndexOf("@"c)
            Return a > 0 AndAlso s.IndexOf("."c, a) > a + 1
        End Function

        Private Shared Function IsWeb(s As String) As Boolean
            Dim l = s.ToLowerInvariant
            Return l.Contains("://") OrElse l.StartsWith("www.") OrElse l.StartsWith("(www.")
        End Function

        Private Function IsCorrect(w As String) As Boolean
            Dim known As Boolean
            If cache.TryGetValue(w, known) Then Return known
            known = CheckWord(w)
            If cache.Count > 50000 Then cache.Clear()
            cache(w) = known
            Return known
        End Function

        Private Function CheckWord(w As String) As Boolean
            If sessionIgnored.Contains(w) Then Return True
            Dim hasDigit = w.Any(Function(c) Char.IsDigit(c))
            Dim hasLetter = w.Any(Function(c) Char.IsLetter(c))
            If hasDigit Then
                If Not hasLetter Then Return True
                If (mIgnoreWord And TXSpell.IgnoreWordSettings.Numbers) <> 0 Then Return True
                If (mIgnoreCase And TXSpell.IgnoreCaseSettings.NumbersWithLetter) <> 0 Then Return True
            End If
            If w.Length = 1 AndAlso (mIgnoreCase And TXSpell.IgnoreCaseSettings.SingleCharacter) <> 0 Then Return True
            Dim allUpper = hasLetter AndAlso w.Where(Function(c) Char.IsLetter(c)).All(Function(c) Char.IsUpper(c))
            If allUpper AndAlso w.Length > 1 AndAlso (mIgnoreWord And TXSpell.IgnoreWordSettings.Uppercase) <> 0 Then Return True
            If Not allUpper AndAlso w.Skip(1).Any(Function(c) Char.IsUpper(c)) AndAlso (mIgnoreCase And TXSpell.IgnoreCaseSettings.MixedCase) <> 0 Then Return True
            If InUserDictionaries(w) Then Return True
            If mainList Is Nothing AndAlso Dictionaries.OpenOffice.Count = 0 Then Return True
            If Known(w) Then Return True
            ' a word at the start of a sentence is written with a capital
            If Char.IsUpper(w(0)) AndAlso Not allUpper Then
                Dim lower = Char.ToLowerInvariant(w(0)) & w.Substring(1)
                If InUserDictionaries(lower) OrElse Known(lower) Then Return True
            End If
            If allUpper AndAlso (mIgnoreCase And TXSpell.IgnoreCaseSettings.Uppercase) <> 0 Then
                Dim l = w.ToLowerInvariant
                Dim c = Char.ToUpperInvariant(l(0)) & l.Substring(1)
                If Known(l) OrElse Known(c) OrElse InUserDictionaries(l) OrElse InUserDictionaries(c) Then Return True
            End If
            Return False
        End Function

        Private Function Known(w As String) As Boolean
            If mainList IsNot Nothing AndAlso mainList.Check(w) Then Return True
            For Each d In Dictionaries.OpenOffice
                If d.IsSpellCheckingEnabled AndAlso d.List.Check(w) Then Return True
            Next
            Return False
        End Function

        Private Function InUserDictionaries(w As String) As Boolean
            For Each d In Dictionaries.UserDictionaries
                If d.IsSpellCheckingEnabled AndAlso d.Contains(w) Then Return True
            Next
            Return False
        End Function

        ''' <summary>Suggestions for a word: the dictionary's, then similar words of the user dictionaries.</summary>
        Friend Function Suggest(word As String) As List(Of String)
            Dim r As New List(Of String)
            If mainList IsNot Nothing Then r.AddRange(mainList.Suggest(word))
            For Each d In Dictionaries.OpenOffice
                r.AddRange(d.List.Suggest(word))
            Next
            For Each d In Dictionaries.UserDictionaries
                If Not d.IsGetSuggestionsEnabled Then Continue For
                For Each w In d.Words
                    If Distance(w.ToLowerInvariant, word.ToLowerInvariant) <= 2 Then r.Add(w)
                Next
            Next
            Return r.Distinct.ToList
        End Function

        Private Shared Function Distance(a As String, b As String) As Integer
            If Math.Abs(a.Length - b.Length) > 2 Then Return 3
            Dim d(a.Length, b.Length) As Integer
            For i = 0 To a.Length : d(i, 0) = i : Next
            For j = 0 To b.Length : d(0, j) = j : Next
            For i = 1 To a.Length
                For j = 1 To b.Length
                    d(i, j) = Math.Min(Math.Min(d(i - 1, j) + 1, d(i, j - 1) + 1), d(i - 1, j - 1) + If(a(i - 1) = b(j - 1), 0, 1))
                Next
            Next
            Return d(a.Length, b.Length)
        End Function

        Private Function EditableDictionary() As UserDictionary
            Return Dictionaries.UserDictionaries.FirstOrDefault(Function(d) d.IsEditable)
        End Function

        ''' <summary>Adds a word to the first editable user dictionary (raises UserDictionaryWordAdded).</summary>
        Friend Sub AddToUserDictionary(word As String)
            Dim d = EditableDictionary()
            If d Is Nothing OrElse Not d.AddWord(word) Then Return
            SettingsChanged()
            RaiseEvent UserDictionaryWordAdded(Me, New UserDictionaryWordAddedEventArgs(d, word))
        End Sub

        Friend Sub RemoveFromUserDictionary(d As UserDictionary, word As String)
            If d Is Nothing OrElse Not d.RemoveWord(word) Then Return
            SettingsChanged()
            RaiseEvent UserDictionaryWordRemoved(Me, New UserDictionaryWordRemovedEventArgs(d, word))
        End Sub

        ''' <summary>Accepts a word until the program ends.</summary>
        Friend Sub IgnoreWordForSession(word As String)
            sessionIgnored.Add(word)
            SettingsChanged()
        End Sub

        '-----------------------------------------------------------------------------------
        ' Options dialog
        '-----------------------------------------------------------------------------------

        ''' <summary>The checker's settings dialog: what to ignore, the case rules, the user dictionary, thesaurus and hyphenation.</summary>
        Public Sub OptionsDialog()
            Using dlg As New OptionsForm(Me)
                dlg.ShowDialog()
            End Using
        End Sub

        Private NotInheritable Class OptionsForm
            Inherits Form
            Private ReadOnly sc As TXSpellChecker
            Private ReadOnly chUpper As New CheckBox With {.Text = "Wörter in Großbuchstaben ignorieren", .AutoSize = True}
            Private ReadOnly chNumbers As New CheckBox With {.Text = "Wörter mit Zahlen ignorieren", .AutoSize = True}
            Private ReadOnly chWeb As New CheckBox With {.Text = "Internet- und Netzwerkadressen ignorieren", .AutoSize = True}
            Private ReadOnly chMail As New CheckBox With {.Text = "E-Mail-Adressen ignorieren", .AutoSize = True}
            Private ReadOnly chRepeat As New CheckBox With {.Text = "Wortwiederholungen kennzeichnen", .AutoSize = True}
            Private ReadOnly cbCase As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 330}
            Private ReadOnly lbWords As New ListBox With {.Width = 200, .Height = 150}
            Private ReadOnly tWord As New TextBox With {.Width = 200}
            Private ReadOnly clSyn As New CheckedListBox With {.Width = 330, .Height = 60, .CheckOnClick = True}
            Private ReadOnly nBegin As New NumericUpDown With {.Minimum = 1, .Maximum = 10, .Width = 50}
            Private ReadOnly nEnd As New NumericUpDown With {.Minimum = 1, .Maximum = 10, .Width = 50}
            Private ReadOnly chCaps As New CheckBox With {.Text = "Großgeschriebene Wörter trennen", .AutoSize = True}
            Private ReadOnly caseValues As TXSpell.IgnoreCaseSettings() = {0, TXSpell.IgnoreCaseSettings.Uppercase, TXSpell.IgnoreCaseSettings.MixedCase,
                                                                          TXSpell.IgnoreCaseSettings.NumbersWithLetter, TXSpell.IgnoreCaseSettings.SingleCharacter}

            Friend Sub New(sc As TXSpellChecker)
                Me.sc = sc
                Text = "Rechtschreibprüfung - Optionen"
                FormBorderStyle = FormBorderStyle.FixedDialog
                MaximizeBox = False
                MinimizeBox = False
                StartPosition = FormStartPosition.CenterParent
                ClientSize = New Size(600, 470)
                Dim y = 10
                For Each c As Control In {chUpper, chNumbers, chWeb, chMail, chRepeat}
                    c.Location = New Point(10, y)
                    Controls.Add(c)
                    y += 24
                Next
                Controls.Add(New Label With {.Text = "Groß-/Kleinschreibung:", .Location = New Point(10, y + 4), .AutoSize = True})
                cbCase.Items.AddRange({"Keine Sonderregel", "Großgeschriebene Wörter in normaler Schreibung prüfen",
                                       "Wörter mit Großbuchstaben im Wort ignorieren", "Wörter aus Buchstaben und Zahlen ignorieren",
                                       "Einzelne Buchstaben ignorieren"})
                cbCase.Location = New Point(10, y + 24)
                Controls.Add(cbCase)
                y += 60
                Controls.Add(New Label With {.Text = "Thesaurus-Dateien:", .Location = New Point(10, y), .AutoSize = True})
                clSyn.Location = New Point(10, y + 20)
                Controls.Add(clSyn)
                y += 90
                Controls.Add(New Label With {.Text = "Silbentrennung: Zeichen am Wortanfang / -ende", .Location = New Point(10, y), .AutoSize = True})
                nBegin.Location = New Point(10, y + 22)
                nEnd.Location = New Point(70, y + 22)
                chCaps.Location = New Point(130, y + 24)
                Controls.AddRange({nBegin, nEnd, chCaps})
                Controls.Add(New Label With {.Text = "Benutzerwörterbuch:", .Location = New Point(380, 10), .AutoSize = True})
                lbWords.Location = New Point(380, 30)
                tWord.Location = New Point(380, 185)
                Dim bAdd As New Button With {.Text = "Hinzufügen", .Location = New Point(380, 212), .Width = 95}
                Dim bRemove As New Button With {.Text = "Entfernen", .Location = New Point(485, 212), .Width = 95}
                AddHandler bAdd.Click, AddressOf AddWord
                AddHandler bRemove.Click, AddressOf RemoveWord
                Controls.AddRange({lbWords, tWord, bAdd, bRemove})
                Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(410, 430), .Width = 85}
                Dim cancel As New Button With {.Text = "Abbrechen", .DialogResult = DialogResult.Cancel, .Location = New Point(505, 430), .Width = 85}
                AddHandler ok.Click, AddressOf Apply
                Controls.AddRange({ok, cancel})
                AcceptButton = ok
                CancelButton = cancel
                ' current values
                Dim iw = sc.IgnoreWord
                chUpper.Checked = (iw And TXSpell.IgnoreWordSettings.Uppercase) <> 0
                chNumbers.Checked = (iw And TXSpell.IgnoreWordSettings.Numbers) <> 0
                chWeb.Checked = (iw And TXSpell.IgnoreWordSettings.InternetWebAddress) <> 0
                chMail.Checked = (iw And TXSpell.IgnoreWordSettings.EMailAddress) <> 0
                chRepeat.Checked = (iw And TXSpell.IgnoreWordSettings.RepeatedWords) <> 0
                cbCase.SelectedIndex = Math.Max(0, Array.IndexOf(caseValues, sc.IgnoreCase))
                For Each l In sc.SynonymLists.Items
                    clSyn.Items.Add(l, l.IsCreateSynonymsEnabled)
                Next
                If sc.HyphenationLists.Count > 0 Then
                    Dim h = sc.HyphenationLists(0)
                    nBegin.Value = Math.Max(1, Math.Min(10, h.MinCharsAtWordBegin))
                    nEnd.Value = Math.Max(1, Math.Min(10, h.MinCharsAtWordEnd))
                    chCaps.Checked = h.HyphenateCapitalizedWords
                Else
                    nBegin.Enabled = False
                    nEnd.Enabled = False
                    chCaps.Enabled = False
                End If
                Dim d = sc.EditableDictionary()
                If d IsNot Nothing Then
                    lbWords.Items.AddRange(d.Words.ToArray)
                Else
                    tWord.Enabled = False
                    bAdd.Enabled = False
                    bRemove.Enabled = False
                End If
            End Sub

            Private Sub AddWord(sender As Object, e As EventArgs)
                Dim w = tWord.Text.Trim
                If w = "" Then Return
                sc.AddToUserDictionary(w)
                If Not lbWords.Items.Contains(w) Then lbWords.Items.Add(w)
                tWord.Clear()
            End Sub

            Private Sub RemoveWord(sender As Object, e As EventArgs)
                If lbWords.SelectedItem Is Nothing Then Return
                Dim w = lbWords.SelectedItem.ToString
                sc.RemoveFromUserDictionary(sc.EditableDictionary(), w)
                lbWords.Items.Remove(w)
            End Sub

            Private Sub Apply(sender As Object, e As EventArgs)
                Dim iw As TXSpell.IgnoreWordSettings = 0
                If chUpper.Checked Then iw = iw Or TXSpell.IgnoreWordSettings.Uppercase
                If chNumbers.Checked Then iw = iw Or TXSpell.IgnoreWordSettings.Numbers
                If chWeb.Checked Then iw = iw Or TXSpell.IgnoreWordSettings.InternetWebAddress
                If chMail.Checked Then iw = iw Or TXSpell.IgnoreWordSettings.EMailAddress
                If chRepeat.Checked Then iw = iw Or TXSpell.IgnoreWordSettings.RepeatedWords
                sc.IgnoreWord = iw
                sc.IgnoreCase = caseValues(Math.Max(0, cbCase.SelectedIndex))
                For i = 0 To clSyn.Items.Count - 1
                    DirectCast(clSyn.Items(i), SynonymList).IsCreateSynonymsEnabled = clSyn.GetItemChecked(i)
                Next
                If sc.HyphenationLists.Count > 0 Then
                    Dim h = sc.HyphenationLists(0)
                    h.MinCharsAtWordBegin = CInt(nBegin.Value)
                    h.MinCharsAtWordEnd = CInt(nEnd.Value)
                    h.HyphenateCapitalizedWords = chCaps.Checked
                End If
            End Sub
        End Class
    End Class

End Namespace
