' Shows synonyms for the term in lbl_Begriff and hands the chosen one back through UserResult. On
' load the spell checker is created, every available synonym list is registered, and the lists
' that can create synonyms fill the combo box. Changing the term or the selected list rebuilds the
' tree, with one root per synonym group and child nodes tagged with a synonym name. A single click
' on a child stores its tag and hides the form with OK. A double-click or Enter puts the tag into
' the term instead, which rebuilds the tree and clears the pick.
Imports System.ComponentModel

Public Class Form_SpellCheck
    ''' <summary>
    ''' An empty string means nothing was picked; callers read this after the form hides.
    ''' </summary>
    Public UserResult As String = ""
    ''' <summary>
    ''' Stays True until Form_Load ends, so term changes made earlier do not build the tree before
    ''' the lists exist.
    ''' </summary>
    Dim Loading As Boolean = True

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxSpellChecker1.SynonymLanguage = "(none)"

        TxSpellChecker1.Create()

        ' Clearing first keeps each available list from being registered twice.
        TxSpellChecker1.SynonymLists.Clear()
        For Each synListName As String In TxSpellChecker1.AvailableSynonymLists
            TxSpellChecker1.SynonymLists.Add(New NorvoZo.Proofing.SynonymList(synListName))
        Next synListName

        FillComboBox()

        Loading = False

    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        UserResult = ""
        Me.Hide()
    End Sub

    Private Sub Form_SpellCheck_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If Me.DialogResult = DialogResult.Cancel Then
            UserResult = ""
        End If
        Me.Hide()
        ' Hiding instead of closing keeps this instance and its controls for the next showing.
        e.Cancel = True
    End Sub

    Private Sub Form_SpellCheck_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' Mono's ShowDialog enables the forms it disabled only when the dialog is closed, and Closing is cancelled.
        If Not Visible Then
            For Each OpenForm As Form In Application.OpenForms
                OpenForm.Enabled = True
            Next
        End If
    End Sub

    Private Sub tv_Synonyms_Alternativen_Click(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tv_Synonyms.NodeMouseClick
        If IsNothing(tv_Synonyms.SelectedNode) = False Then
            UserResult = TryCast(e.Node.Tag, String)
            ' Group roots and the placeholder node have no Tag, so TryCast yields Nothing and the
            ' pick is refused.
            If IsNothing(UserResult) Then
                MsgBox("Du musst einen Begriff aus dieser Gruppe auswählen, NICHT den Gruppen-Titel.", , "Thesaurus-Fehler")
            Else
                ' Closing keeps the pick only with a result other than Cancel, which Mono's ShowDialog leaves from the last call.
                DialogResult = DialogResult.OK
                Me.Hide()
            End If
        End If

    End Sub

    Private Sub lbl_Begriff_TextChanged(sender As Object, e As EventArgs) Handles lbl_Begriff.TextChanged
        If Loading Then Exit Sub
        UpdateTreeView()
        ' A pick made for the old term no longer applies once the tree is rebuilt.
        UserResult = ""
    End Sub

    Private Sub cb_ThesaurusFiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_ThesaurusFiles.SelectedIndexChanged
        UpdateTreeView()
    End Sub

    Private Sub btn_SelectFile_Click(sender As Object, e As EventArgs) Handles btn_SelectFile.Click
        TxSpellChecker1.OptionsDialog()
        FillComboBox()
    End Sub

    Private Sub FillComboBox()
        cb_ThesaurusFiles.Items.Clear()

        For Each synList As NorvoZo.Proofing.SynonymList In TxSpellChecker1.SynonymLists
            If synList.IsCreateSynonymsEnabled = True Then

                cb_ThesaurusFiles.Items.Add(synList)
            End If


        Next synList

        ' Setting SelectedIndex raises SelectedIndexChanged, which builds the tree for the first
        ' list; with no list the tree is left as it was.
        If cb_ThesaurusFiles.Items.Count > 0 Then cb_ThesaurusFiles.SelectedIndex = 0
    End Sub

    Private Sub UpdateTreeView()
        tv_Synonyms.Nodes.Clear()

        Dim myThesaurus As NorvoZo.Proofing.SynonymList = TryCast(cb_ThesaurusFiles.SelectedItem, NorvoZo.Proofing.SynonymList)
        ' create synonyms for a given term
        Dim synGroups As NorvoZo.Proofing.SynonymGroup() = TxSpellChecker1.CreateSynonyms(lbl_Begriff.Text, myThesaurus)

        If synGroups.Length > 0 Then
            For j As Int32 = 0 To synGroups.Length - 1

                Dim synGroup As NorvoZo.Proofing.SynonymGroup = synGroups(j)
                ' The root label uses the 1-based index, the part of speech or "-", and the first
                ' synonym; the second group with "Verb" and first synonym "gehen" reads "2. Verb
                ' gehen".
                Dim tv_GroupRoot As TreeNode = New TreeNode(Convert.ToString(j + 1) & ". " & If(synGroup.PartOfSpeech IsNot Nothing, synGroup.PartOfSpeech, "-") & " " & synGroup.Synonyms(0).Text)

                For Each synonym As NorvoZo.Proofing.Synonym In synGroup.Synonyms
                    Dim tv_Alternative As TreeNode = New TreeNode(synonym.Text)
                    ' The label shows Text, but Tag holds Name, so Name is what the handlers
                    ' return or put into the term.
                    tv_Alternative.Tag = synonym.Name
                    tv_GroupRoot.Nodes.Add(tv_Alternative)
                Next

                tv_Synonyms.Nodes.Add(tv_GroupRoot)
                tv_GroupRoot.Expand()
            Next

        Else
            tv_Synonyms.Nodes.Add("Keine Synonyme gefunden")
        End If

        ' Either a group root or the placeholder was added, so Nodes(0) exists, and KeyDown can
        ' read SelectedNode.
        tv_Synonyms.SelectedNode = tv_Synonyms.Nodes(0)
    End Sub

    Private Sub treeView1_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tv_Synonyms.NodeMouseDoubleClick
        If e.Node.Tag IsNot Nothing Then
            ' Setting the label raises TextChanged, which rebuilds the tree for the new term.
            lbl_Begriff.Text = TryCast(e.Node.Tag, String)
        End If
    End Sub

    Private Sub treeView1_KeyDown(sender As Object, e As KeyEventArgs) Handles tv_Synonyms.KeyDown

        ' Enter on a tagged node behaves like a double-click.
        If e.KeyData = Keys.Enter AndAlso tv_Synonyms.SelectedNode.Tag IsNot Nothing Then
            lbl_Begriff.Text = TryCast(tv_Synonyms.SelectedNode.Tag, String)
        End If
    End Sub

End Class
