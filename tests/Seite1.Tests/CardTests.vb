Imports System.Diagnostics
Imports System.Reflection
Imports Mono.Data.Sqlite

' The user of the card jobs: Driver calls its Run at the desk (S1_DRIVER_JOB=CardUser), which starts
' the scenario that S1_CardScenario names. It does one step per tick of its own timer, so that a step can fill and close
' the dialog an earlier step opened; Driver answers the message boxes with their first button. It reaches the
' program's forms, controls and modules by name and prints "SEEN ..." lines.
Public Module CardUser
    Private WithEvents Clock As New Timer With {.Interval = 150}
    Private ReadOnly Steps As New Queue(Of Object)    ' an Action, or a condition to wait for
    Private Pending As Boolean                        ' a step handed to the message loop and not yet begun
    Private Running As Integer                        ' steps begun and not yet ended: one waits in the dialog it opened
    Private ReadOnly S1 As Assembly = Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Seite1.exe"))
    Private Const Any = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static

    Public Function Run() As Boolean
        GetType(CardUser).GetMethod(Environment.GetEnvironmentVariable("S1_CardScenario")).Invoke(Nothing, Nothing)
        Return True
    End Function

    Private Function F(name As String) As Form
        Dim forms = S1.GetType("Seite_1.My.MyProject").GetProperty("Forms", Any).GetValue(Nothing)
        Return forms.GetType().GetProperty(name, Any).GetValue(forms)
    End Function

    Private Function C(form As String, name As String) As Object
        Dim f1 = F(form)
        Return f1.GetType().GetProperty(name, Any).GetValue(f1)
    End Function

    Private Sub Click(form As String, name As String)
        Dim ctl = C(form, name)
        If TypeOf ctl Is Button Then ctl.PerformClick() Else ctl.GetType().GetMethod("OnClick", Any).Invoke(ctl, {EventArgs.Empty})
    End Sub

    Private Sub Type(form As String, name As String, text As String)
        C(form, name).Text = text
    End Sub

    ' A left click on a grid row, as the grids' CellMouseUp handlers see it.
    Private Sub ClickRow(form As String, grid As String, row As Integer, Optional handler As String = "OnCellMouseUp")
        Dim g As DataGridView = C(form, grid)
        g.ClearSelection()
        g.Rows(row).Selected = True
        Dim args As EventArgs = If(handler = "OnCellMouseUp",
            New DataGridViewCellMouseEventArgs(1, row, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)),
            New DataGridViewCellEventArgs(1, row))
        g.GetType().GetMethod(handler, Any).Invoke(g, {args})
    End Sub

    ' Both cards of the grid opened at once (two rows selected), as a Shift-click does.
    Private Sub OpenBoth(grid As String)
        Dim g As DataGridView = C("Form_Schreibtisch", grid)
        g.ClearSelection()
        g.Rows(0).Selected = True
        g.Rows(1).Selected = True
        g.GetType().GetMethod("OnCellMouseUp", Any).Invoke(g, {New DataGridViewCellMouseEventArgs(1, 1, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))})
    End Sub

    ' A field edited, the other card's button clicked (Yes, save) and back; then a name that the save refuses, and the
    ' other card's button: the card stays. The name is put back.
    Private Sub SwitchCards(form As String, field As String, value As String, name As String, id As String)
        Dim switchTo = Sub(i As Integer) CType(C(form, "pan_Buttons"), Panel).Controls.OfType(Of Button)().First(Function(b) CInt(b.Tag) = i).PerformClick()
        Dim before = ""
        Go(Sub() Type(form, field, value),
           Sub() switchTo(2),
           Sub() switchTo(1),
           Sub() See("SWITCHED " & C(form, field).Text),
           Sub() before = C(form, name).Text,
           Sub() Type(form, name, C(form, "pan_Buttons").Controls(1).Text),
           Sub() switchTo(2),
           Sub() See("STAYED " & C(form, name).Text & "|" & C(form, id).Text),
           Sub() Type(form, name, before))
    End Sub

    Private Sub See(text As String)
        Console.WriteLine("SEEN " & text)
    End Sub

    Private Sub SeeGrid(form As String, grid As String)
        Dim g As DataGridView = C(form, grid)
        See(grid & ": " & String.Join(";", g.Rows.Cast(Of DataGridViewRow)().Select(
            Function(r) String.Join(",", r.Cells.Cast(Of DataGridViewCell)().Where(Function(c1) c1.Visible).Select(Function(c1) CStr(c1.Value))))))
    End Sub

    Private Sub Sql(command As String)
        Using con As New SqliteConnection("Data Source=" & Environment.GetEnvironmentVariable("S1_InstallPath") & "Userdata/Datenbank/Seite-1.ecc")
            con.Open()
            Call New SqliteCommand(command, con).ExecuteNonQuery()
        End Using
    End Sub

    Private Sub SeeRows(sql As String)
        Using con As New SqliteConnection("Data Source=" & Environment.GetEnvironmentVariable("S1_InstallPath") & "Userdata/Datenbank/Seite-1.ecc")
            con.Open()
            Using r = New SqliteCommand(sql, con).ExecuteReader()
                While r.Read()
                    See("ROW " & String.Join("|", Enumerable.Range(0, r.FieldCount).Select(Function(i) r(i).ToString())))
                End While
            End Using
        End Using
    End Sub

    Private Sub Go(ParamArray actions As Action())
        For Each a In actions : Steps.Enqueue(a) : Next
    End Sub

    Private Sub WaitUntil(condition As Func(Of Boolean))
        Steps.Enqueue(condition)
    End Sub

    Private Sub WaitFor(form As String)
        Steps.Enqueue(New Func(Of Boolean)(Function() Application.OpenForms.Cast(Of Form)().Any(Function(x) x.Visible AndAlso (x.Name = form OrElse x.Text = form))))
    End Sub

    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        If Pending OrElse Application.OpenForms.Cast(Of Form)().Any(Function(x) x.GetType().Name = "MessageBoxForm") Then Return
        If Steps.Count = 0 Then
            Clock.Stop()
            F("Form_Schreibtisch").Close()
            Console.WriteLine("EXIT")
            Environment.Exit(0)
        End If
        ' Mono's ShowDialog disables the other forms and enables them again only when the dialog is closed, not when it
        ' hides itself as the program's dialogs do (Windows enables them again then): do that here.
        Dim forms = Application.OpenForms.Cast(Of Form)().ToArray()
        Dim modal = forms.Any(Function(x) x.Visible AndAlso x.Modal)
        If Not modal Then
            For Each x In forms.Where(Function(y) Not y.Enabled) : x.Enabled = True : Next
        End If
        ' A step goes on after its message box was answered: the next one waits for its end, or for a dialog it opened.
        If Running > 0 AndAlso Not modal Then Return
        ' Run from the message loop, not in this handler: a Mono timer does not tick again while its handler runs.
        If TypeOf Steps.Peek() Is Func(Of Boolean) Then
            If CType(Steps.Peek(), Func(Of Boolean))() Then Steps.Dequeue()
            Return
        End If
        Dim action As Action = Steps.Dequeue()
        Pending = True
        F("Form_Schreibtisch").BeginInvoke(Sub()
                                               Pending = False
                                               Running += 1
                                               Try
                                                   action()
                                               Catch ex As Exception
                                                   See("ERROR " & ex.ToString().Replace(vbLf, "|"))
                                               End Try
                                               Running -= 1
                                           End Sub)
    End Sub

    ' A new project through Projekte > Neues Projekt, opened through Projektauswahl.
    Private Sub NewProject()
        Go(Sub() Click("Form_Schreibtisch", "pic_New_Projekt"),
           Sub() Type("Form_NeuesProjekt", "t_Projekttitel", "Der Roman"),
           Sub() Click("Form_NeuesProjekt", "btn_SaveNewProjekt"),
           Sub() Click("Form_Schreibtisch", "pic_Open_Projekt"),
           Sub() ClickRow("Form_Projektauswahl", "dgv_Projektliste", 0),
           Sub() F("Form_Projektauswahl").Hide(),
           Sub() F("Form_Kapitelmanager").Hide(),
           Sub() See("PROJECT " & C("Form_Schreibtisch", "t_PRJ_ID").Text))
    End Sub

    Sub Characters()
        NewProject()
        Go(Sub() Click("Form_Schreibtisch", "btx_Charaktere"),
           Sub() Click("Form_Schreibtisch", "btn_Create_Charakter"),
           Sub() Type("Form_Charaktere", "t_Name", "Anna Berg"),
           Sub() Type("Form_Charaktere", "t_Geburt", "01.02.1990"),
           Sub() Click("Form_Charaktere", "btn_Save_Charakter"),
           Sub() Click("Form_Schreibtisch", "btn_Create_Charakter"),
           Sub() Type("Form_Charaktere", "t_Name", "Bruno Kalt"),
           Sub() Click("Form_Charaktere", "btn_Save_Charakter"),
           Sub() Click("Form_Schreibtisch", "btn_Create_Charakter"),
           Sub() Type("Form_Charaktere", "t_Name", "Anna Berg"),
           Sub() Click("Form_Charaktere", "btn_Save_Charakter"),
           Sub() Click("Form_Charaktere", "btn_Cancel"),
           Sub() ClickRow("Form_Schreibtisch", "dgv_Charaktere", 0),
           Sub() Click("Form_Charaktere", "btn_Create_Alias"),
           Sub() Type("Form_Charaktere", "t_NeuerAlias", "Änni"),
           Sub() Click("Form_Charaktere", "btn_Create_Alias"),
           Sub() SeeGrid("Form_Charaktere", "dgv_CharakterAliase"),
           Sub() Click("Form_Charaktere", "btn_Kalender"),
           Sub() Type("Form_Kalender", "t_Name", "Romanzeit"),
           Sub() Click("Form_Kalender", "btn_Save_Kalender"),
           Sub() SeeRows("select T05_PersonRef, T05_DatumVon, T05_DatumBis, T05_Beschreibung from T05_Ereignis"),
           Sub() Sql("insert into T02_Kapitel (T02_ProjektRef, T02_Titel, T02_Text, T02_Filter) values (1, 'Eins', '{\rtf1\ansi Anna Berg kam. Dann ging Anna Berg.\par}', 0)"),
           Sub() Type("Form_Charaktere", "t_Name", "Anna Bergmann"),
           Sub() Click("Form_Charaktere", "btn_Save_Charakter"))
        WaitUntil(Function() Not F("Form_Charaktere").Visible)
        Go(Sub() OpenBoth("dgv_Charaktere"))
        SwitchCards("Form_Charaktere", "t_Hautfarbe", "hell", "t_Name", "t_CH_ID")
        Go(Sub() Click("Form_Charaktere", "btn_Cancel"))
        WaitUntil(Function() Not F("Form_Charaktere").Visible)
        Go(Sub() ClickRow("Form_Schreibtisch", "dgv_Charaktere", 1),
           Sub() Click("Form_Charaktere", "btn_Delete_Character"),
           Sub() SeeRows("select T10_ID, T10_Name, T10_Geburt, T10_Filter from T10_Person"),
           Sub() SeeRows("select instr(T02_Text, 'Anna Bergmann kam. Dann ging Anna Bergmann.') > 0 from T02_Kapitel"),
           Sub() SeeRows("select T08_Bezeichnung, T08_DataTyp, T08_DataRef from T08_Aliasname"))
        Clock.Start()
    End Sub

    Private Sub NewCard(desk As String, card As String, field As String, save As String, name As String)
        Go(Sub() Click("Form_Schreibtisch", desk),
           Sub() Type(card, field, name),
           Sub() Click(card, save))
    End Sub

    ' A relationship between two characters, shown on both cards, gone with a deleted card.
    Sub Relations()
        NewProject()
        Go(Sub() Click("Form_Schreibtisch", "btx_Charaktere"))
        For Each n In {"Anna", "Bruno"}
            NewCard("btn_Create_Charakter", "Form_Charaktere", "t_Name", "btn_Save_Charakter", n)
        Next
        Relate("Schwester")
        Go(Sub() SeeRows("select T07_FromRef, T07_ToRef, T07_Beschreibung, T07_Filter from T07_Beziehung"),
           Sub() Click("Form_Charaktere", "btn_Cancel"),
           Sub() ClickRow("Form_Schreibtisch", "dgv_Charaktere", 1),
           Sub() SeeGrid("Form_Charaktere", "dgv_Beziehungen"),
           Sub() ClickRow("Form_Charaktere", "dgv_Beziehungen", 0, "OnCellDoubleClick"),
           Sub() See("BEZ " & C("Form_Beziehung", "t_Beschreibung").Text & "|" & C("Form_Beziehung", "btn_Delete_Beziehung").Visible),
           Sub() Click("Form_Beziehung", "btn_Delete_Beziehung"),
           Sub() SeeRows("select T07_FromRef, T07_ToRef, T07_Filter from T07_Beziehung"),
           Sub() SeeGrid("Form_Charaktere", "dgv_Beziehungen"),
           Sub() Click("Form_Charaktere", "btn_Cancel"))
        Relate("Tante")
        Go(Sub() Click("Form_Charaktere", "btn_Delete_Character"),
           Sub() SeeRows("select T07_Beschreibung, T07_Filter from T07_Beziehung where T07_ID > 2"))
        Clock.Start()
    End Sub

    ' Anna's relationship to Bruno, from Anna's card.
    Private Sub Relate(text As String)
        Go(Sub() ClickRow("Form_Schreibtisch", "dgv_Charaktere", 0),
           Sub() Click("Form_Charaktere", "btn_Create_Beziehung"))
        WaitFor("Form_Beziehung")
        Go(Sub() C("Form_Beziehung", "rb_Character").Checked = True,
           Sub() C("Form_Beziehung", "cb_BeziehungZu").SelectedIndex = 1,
           Sub() Type("Form_Beziehung", "t_Beschreibung", text),
           Sub() Type("Form_Beziehung", "t_Beschreibung2", text & "-Gegen"),
           Sub() Click("Form_Beziehung", "btn_Save_Beziehung"))
    End Sub

    ' The user picks a file in the open file dialog: types its name and presses Open.
    ' Picks the file in the open dialog, again on each tick while the dialog still stands (Mono fills it in late).
    Private Sub PickFile(title As String, form As String, dialog As String, file As String)
        WaitFor(title)
        Steps.Enqueue(New Func(Of Boolean)(
            Function()
                If Not Application.OpenForms.Cast(Of Form)().Any(Function(x) x.Visible AndAlso x.Text = title) Then Return True
                Dim field = Function(n As String) GetType(FileDialog).GetField(n, Any).GetValue(C(form, dialog))
                field("fileNameComboBox").Text = file
                field("openSaveButton").PerformClick()
                Return False
            End Function))
    End Sub

    Private Sub ClickPicture(slot As Integer, button As MouseButtons)
        Dim pic = C("Form_Album", "pic_Album_" & slot)
        pic.GetType().GetMethod("OnMouseUp", Any).Invoke(pic, {New MouseEventArgs(button, 1, 5, 5, 0)})
    End Sub

    ' Pictures with titles in a character's album up to the trial's limit of 4 (one without a title is not kept), zoom, delete.
    Sub Album()
        Dim picture = Environment.GetEnvironmentVariable("S1_InstallPath") & "card-bild.png"
        Using b As New Drawing.Bitmap(40, 30)
            b.SetPixel(1, 1, Drawing.Color.Red)
            b.Save(picture, Drawing.Imaging.ImageFormat.Png)
            Directory.CreateDirectory(Environment.GetEnvironmentVariable("S1_InstallPath") & "System/Graphics")
            b.Save(Environment.GetEnvironmentVariable("S1_InstallPath") & "System/Graphics/NotFound.png", Drawing.Imaging.ImageFormat.Png)
        End Using
        NewProject()
        Go(Sub() Click("Form_Schreibtisch", "btx_Charaktere"))
        NewCard("btn_Create_Charakter", "Form_Charaktere", "t_Name", "btn_Save_Charakter", "Anna")
        Go(Sub() ClickRow("Form_Schreibtisch", "dgv_Charaktere", 0),
           Sub() Click("Form_Charaktere", "btn_Album_Charaktere"))
        For Each pick In {(1, ""), (1, "Porträt"), (2, "Haus"), (3, "Hund"), (4, "Auto")}
            Go(Sub() ClickPicture(pick.Item1, MouseButtons.Left))
            PickFile("Bild auswählen", "Form_Album", "OpenFileDialogAlbum", picture)
            WaitFor("Form_Texteingabe")
            Go(Sub() Type("Form_Texteingabe", "t_Eingabe", pick.Item2), Sub() Click("Form_Texteingabe", "btn_OK"))
        Next
        Go(Sub() ClickPicture(2, MouseButtons.Right), Sub() Click("Form_Album", "cms_Insert"))
        Go(Sub() SeeRows("select T41_TX_Typ, T41_TX_Ref, T41_Bezeichnung, T41_Filename, T41_Filter from T41_Album"),
           Sub() ClickPicture(1, MouseButtons.Left),
           Sub() See("ZOOM " & F("Form_AlbumZoom").Visible & " " & (C("Form_AlbumZoom", "pic_Zoom").Image IsNot Nothing)),
           Sub() F("Form_AlbumZoom").GetType().GetMethod("OnKeyPress", Any).Invoke(F("Form_AlbumZoom"), {New KeyPressEventArgs(ChrW(27))}),
           Sub() Type("Form_Album", "t_Bildtitel_2", "Haus am See"),
           Sub() ClickPicture(1, MouseButtons.Right),
           Sub() Click("Form_Album", "cms_Delete"),
           Sub() SeeRows("select T41_Bezeichnung, T41_Filter from T41_Album where T41_ID = 1"),
           Sub() SeeRows("select T41_Bezeichnung from T41_Album where T41_ID = 2"),
           Sub() See("FILES " & String.Join(",", Directory.GetFiles(Environment.GetEnvironmentVariable("S1_InstallPath") & "Userdata/Albumbilder").Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x))),
           Sub() F("Form_Album").GetType().GetMethod("pic_Album_1_DragDrop", Any).Invoke(F("Form_Album"), {C("Form_Album", "pic_Album_1"), New DragEventArgs(Nothing, 0, 5, 5, DragDropEffects.Copy, DragDropEffects.Copy)}),
           Sub() SeeRows("select count(*) from T41_Album where T41_ID > 4"))
        ' a file that is no picture, first in the clipboard's file list and then picked: a box each, no title asked,
        ' no record, the connection closed; a picture file gone from the album folder: a click picks a file for its slot,
        ' and the slot can be deleted
        Dim notPicture = Environment.GetEnvironmentVariable("S1_InstallPath") & "notiz.png"
        File.WriteAllText(notPicture, "kein Bild")
        Go(Sub() Clipboard.SetFileDropList(New Specialized.StringCollection From {notPicture}),
           Sub() ClickPicture(4, MouseButtons.Right), Sub() Click("Form_Album", "cms_Insert"),
           Sub() See("TITLE " & F("Form_Texteingabe").Visible),
           Sub() ClickPicture(4, MouseButtons.Left))
        PickFile("Bild auswählen", "Form_Album", "OpenFileDialogAlbum", notPicture)
        Go(Sub() See("DB " & S1.GetType("Seite_1.S1_Database").GetField("DBConIsOpen").GetValue(Nothing).ToString()),
           Sub() File.Delete(Environment.GetEnvironmentVariable("S1_InstallPath") & "Userdata/Albumbilder/Bild_3_Hund.png"),
           Sub() Click("Form_Charaktere", "btn_Album_Charaktere"),
           Sub() ClickPicture(2, MouseButtons.Left))
        WaitFor("Bild auswählen")
        Go(Sub() CType(GetType(FileDialog).GetField("cancelButton", Any).GetValue(C("Form_Album", "OpenFileDialogAlbum")), Button).PerformClick(),
           Sub() ClickPicture(2, MouseButtons.Right),
           Sub() Click("Form_Album", "cms_Delete"),
           Sub() SeeRows("select T41_ID, T41_Bezeichnung, T41_Filter from T41_Album where T41_ID = 3"),
           Sub() SeeRows("select count(*), 'neu' from T41_Album where T41_ID > 4"))
        Clock.Start()
    End Sub

    ' A research note with a PDF attached (copied into its folder) and opened.
    Sub Research()
        Dim pdf = Environment.GetEnvironmentVariable("S1_InstallPath") & "Zoll Akte.pdf"
        File.WriteAllText(pdf, "%PDF-1.4 Zollakte")
        NewProject()
        Go(Sub() Click("Form_Schreibtisch", "btx_Recherche"),
           Sub() Click("Form_Schreibtisch", "btn_Create_Recherche"),
           Sub() Type("Form_Recherche", "t_Bezeichnung", "Zollgeschichte"),
           Sub() Click("Form_Recherche", "btn_Save_Recherche"),
           Sub() ClickRow("Form_Schreibtisch", "dgv_Recherche", 0),
           Sub() Click("Form_Recherche", "btn_New_PDF"))
        PickFile("PDF-Recherchedatei auswählen", "Form_Recherche", "ofd_New_PDF", pdf)
        WaitUntil(Function() C("Form_Recherche", "lbo_PDF_Filenames").Items.Count > 0)
        Go(Sub() C("Form_Recherche", "lbo_PDF_Filenames").SelectedIndex = 0,
           Sub() C("Form_Recherche", "lbo_PDF_Filenames").GetType().GetMethod("OnDoubleClick", Any).Invoke(C("Form_Recherche", "lbo_PDF_Filenames"), {EventArgs.Empty}),
           Sub() Threading.Thread.Sleep(500),
           Sub() SeeRows("select T36_RechercheRef, T36_Filename, T36_Filter from T36_PDF_Link"),
           Sub() See("FILES " & String.Join(",", Directory.GetFiles(Environment.GetEnvironmentVariable("S1_InstallPath") & "Userdata/Recherchen/PDF-Dokumente").Select(Function(x) Path.GetFileName(x)))),
           Sub() SeeRows("select T35_Bezeichnung from T35_Recherche"))
        Clock.Start()
    End Sub

    ' A web link pasted (Ctrl+V, held as a user holds it) into a world topic becomes a link; clicking it opens the browser.
    Sub Links()
        NewProject()
        Go(Sub() Click("Form_Schreibtisch", "bxx_Welt"),
           Sub() Click("Form_Schreibtisch", "btn_Create_Welt"),
           Sub() Type("Form_Welt", "t_Bezeichnung", "Magiesystem"),
           Sub()
               Dim t As Control = C("Form_Welt", "txc_Welttext")
               Clipboard.SetText("https://example.org/magie")
               F("Form_Welt").Activate()
               t.Focus()
           End Sub,
           Sub() Process.Start("xdotool", "windowfocus --sync " & F("Form_Welt").Handle.ToInt64() & " keydown ctrl sleep 1 key v sleep 1 keyup ctrl"))
        WaitUntil(Function() CType(C("Form_Welt", "txc_Welttext"), Control).Controls.OfType(Of LinkLabel)().Any())
        Go(
           Sub()
               Dim links = CType(C("Form_Welt", "txc_Welttext"), Control).Controls.OfType(Of LinkLabel)().ToArray()
               See("LINKS " & String.Join(",", links.Select(Function(l) l.Text)))
               links(0).GetType().GetMethod("OnLinkClicked", Any).Invoke(links(0), {New LinkLabelLinkClickedEventArgs(links(0).Links(0))})
           End Sub,
           Sub() Threading.Thread.Sleep(500))
        Clock.Start()
    End Sub

    ' Places and objects, a world topic, the desk's search and sort.
    Sub Cards()
        NewProject()
        Go(Sub() Click("Form_Schreibtisch", "btx_Orte"), Sub() Click("Form_Schreibtisch", "btx_Objekte"))
        For Each n In {"Zollhaus", "Alte Mühle", "Zollhaus"}
            NewCard("btn_Create_Ort", "Form_Orte", "t_Bezeichnung", "btn_Save_Ort", n)
        Next
        For Each n In {"Messer", "Brief"}
            NewCard("btn_Create_Objekt", "Form_Objekte", "t_Bezeichnung", "btn_Save_Objekt", n)
        Next
        Go(Sub() Click("Form_Orte", "btn_Cancel"), Sub() Click("Form_Objekte", "btn_Cancel"),
           Sub() SeeGrid("Form_Schreibtisch", "dgv_Orte"),
           Sub() Click("Form_Schreibtisch", "btn_SortAlpha_Ort"),
           Sub() SeeGrid("Form_Schreibtisch", "dgv_Orte"),
           Sub() Type("Form_Schreibtisch", "t_Search_Objekte", "mes"),
           Sub() SeeGrid("Form_Schreibtisch", "dgv_Objekte"),
           Sub() Click("Form_Schreibtisch", "bxx_Welt"),
           Sub() Click("Form_Schreibtisch", "btn_Create_Welt"),
           Sub() Type("Form_Welt", "t_Bezeichnung", "Magiesystem"),
           Sub() See("WELT changed " & C("Form_Welt", "btn_Save_Welt").Tag.ToString),
           Sub() Click("Form_Welt", "btn_Cancel"),
           Sub() See("WELT visible " & F("Form_Welt").Visible & " disposed " & F("Form_Welt").IsDisposed),
           Sub() SeeRows("select T20_Bezeichnung from T20_Ort where T20_Filter = 0"),
           Sub() SeeRows("select T30_Bezeichnung from T30_Objekt"),
           Sub() SeeRows("select T37_Bezeichnung from T37_Welt"),
           Sub() Type("Form_Schreibtisch", "t_Search_Welt", "xyz"),
           Sub() SeeGrid("Form_Schreibtisch", "dgv_Welt"),
           Sub() Type("Form_Schreibtisch", "t_Search_Welt", "SYSTEM"),
           Sub() SeeGrid("Form_Schreibtisch", "dgv_Welt"),
           Sub() OpenBoth("dgv_Orte"))
        SwitchCards("Form_Orte", "t_ArtSiedlung", "Bayern", "t_Bezeichnung", "t_LOC_ID")
        Go(Sub() Type("Form_Schreibtisch", "t_Search_Objekte", ""),
           Sub() OpenBoth("dgv_Objekte"))
        SwitchCards("Form_Objekte", "t_Aggregatzustand", "fest", "t_Bezeichnung", "t_OB_ID")
        Clock.Start()
    End Sub
End Module

' Seite 1 from its start in a fresh install folder, the user above doing the card jobs.
Public Class CardTests
    Implements IDisposable
    Private ReadOnly Install As String = Path.Combine(Path.GetTempPath(), "s1-cards-" & Guid.NewGuid().ToString("N")) & "/"

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Install, True)
    End Sub

    Private Function Run(scenario As String) As String()
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Seite1.Tests.exe") & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("S1_DRIVER_JOB") = "CardUser"
        psi.EnvironmentVariables("S1_CardScenario") = scenario
        psi.EnvironmentVariables("S1_InstallPath") = Install
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("S1_HostLog") = Install & "host.log"
        psi.EnvironmentVariables("PATH") = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/HostPrograms")) &
                                           ":" & Environment.GetEnvironmentVariable("PATH")
        Using p = Process.Start(psi)
            Dim output = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(150000) Then p.Kill()
            Dim seen = output.Result.Split({ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Contains("EXIT", seen)
            Assert.DoesNotContain(seen, Function(l) l.StartsWith("SEEN ERROR"))
            Return seen
        End Using
    End Function

    ' Create, duplicate refused, alias, birth date as calendar event, rename offered for the manuscript, delete.
    <Fact>
    Public Sub Characters_CreateAliasBirthdayRenameDelete()
        Dim seen = Run("Characters")

        Assert.Contains("BOX ""Anna Berg"" gibt es in diesem Projekt schon.", seen)
        Assert.Contains("SEEN dgv_CharakterAliase: Änni", seen)
        Assert.Contains("SEEN ROW 1|01.02.1990 00:00:00|01.02.1990 00:00:00|Geburtstag/Todestag", seen)
        Assert.Contains("BOX Der Name ""Anna Berg"" wurde im Manuskript 2-mal durch ""Anna Bergmann"" ersetzt.", seen)
        Assert.Contains("SEEN ROW 1", seen)
        Assert.Contains("SEEN ROW 1|Anna Bergmann|01.02.1990|0", seen)
        Assert.Contains("SEEN ROW 2|Bruno Kalt||1", seen)
        Assert.Contains("SEEN ROW Änni|10|1", seen)
        Assert.Contains("SEEN SWITCHED hell", seen)
        Assert.Contains("SEEN STAYED Bruno Kalt|1", seen)
    End Sub

    ' Places and objects with their duplicate rule, the desk's sort and search, a world topic whose
    ' joined handlers mark the change and ask on closing, and hide the form instead of disposing it.
    <Fact>
    Public Sub PlacesObjectsWorld_DeskListsSortAndSearch()
        Dim seen = Run("Cards")

        Assert.Contains("BOX ""Zollhaus"" gibt es in diesem Projekt schon.", seen)
        Assert.Contains("SEEN dgv_Orte: Alte Mühle;Zollhaus", seen)
        Assert.Contains("SEEN dgv_Orte: Zollhaus;Alte Mühle", seen)
        Assert.Contains("SEEN dgv_Objekte: Messer", seen)
        Assert.Equal(2, seen.Count(Function(l) l = "SEEN ROW Zollhaus" OrElse l = "SEEN ROW Alte Mühle"))
        Assert.Contains("SEEN ROW Brief", seen)
        Assert.Contains("SEEN WELT changed 1", seen)
        Assert.Contains("BOX Du hast Daten der Welt verändert. Sollen diese Änderungen gespeichert werden ?", seen)
        Assert.Contains("SEEN WELT visible False disposed False", seen)
        Assert.Contains("SEEN ROW Magiesystem", seen)
        Assert.Contains("SEEN dgv_Welt: ", seen)
        Assert.Contains("SEEN dgv_Welt: Magiesystem", seen)
        ' switching keeps what was saved; a refused save keeps the card shown
        Assert.Contains("SEEN SWITCHED Bayern", seen)
        Assert.Contains("SEEN STAYED Zollhaus|2", seen)
        Assert.Contains("SEEN SWITCHED fest", seen)
        Assert.Contains("SEEN STAYED Messer|2", seen)
    End Sub

    ' Both sides of a relationship are stored and shown on the other card; deleting it asks about the
    ' counter-relationship; a deleted card takes its relationships along.
    <Fact>
    Public Sub Relationships_CreateShowDeleteAndWithDeletedCard()
        Dim seen = Run("Relations")

        Assert.Contains("SEEN ROW 1|2|Schwester|0", seen)
        Assert.Contains("SEEN ROW 2|1|Schwester-Gegen|0", seen)
        Assert.Contains("SEEN dgv_Beziehungen: Anna,Schwester-Gegen", seen)
        Assert.Contains("BOX Soll die Gegenbeziehung gleich mit gelöscht werden?", seen)
        Assert.Contains("SEEN ROW 1|2|1", seen)
        Assert.Contains("SEEN ROW 2|1|1", seen)
        Assert.Contains("SEEN dgv_Beziehungen: ", seen)
        Assert.Contains("SEEN ROW Tante|1", seen)
        Assert.Contains("SEEN ROW Tante-Gegen|1", seen)
    End Sub

    ' Four titled pictures (a picture without a title is not kept), the trial's limit, zoom, delete.
    <Fact>
    Public Sub Album_PicturesUpToTheLimitZoomDelete()
        Dim seen = Run("Album")

        Assert.Contains("BOX Mehr als 4 Bilder sind mit dieser Lizenz leider nicht möglich.", seen)
        Assert.Equal({"SEEN ROW 10|1|Porträt|Bild_1_Porträt.png|0", "SEEN ROW 10|1|Haus|Bild_2_Haus.png|0",
                      "SEEN ROW 10|1|Hund|Bild_3_Hund.png|0", "SEEN ROW 10|1|Auto|Bild_4_Auto.png|0"},
                     seen.Where(Function(l) l.StartsWith("SEEN ROW 10|")))
        Assert.Contains("SEEN ZOOM True True", seen)
        Assert.Contains("SEEN ROW Gelöscht|1", seen)
        Assert.Contains("SEEN ROW Haus am See", seen)
        Assert.Contains("SEEN FILES Bild_2_Haus.png,Bild_3_Hund.png,Bild_4_Auto.png", seen)
        ' a picture dropped on the album is only answered with a notice: no record is made
        Assert.Contains("BOX Drag&Drop ist noch nicht implementiert", seen)
        Assert.Contains("SEEN ROW 0", seen)
        Assert.Contains("BOX Die Daten aus der Zwischenablage können hier nicht importiert werden.", seen)
        Assert.Contains("SEEN TITLE False", seen)
        Assert.Contains(seen, Function(l) l.StartsWith("BOX Das Bild """) AndAlso l.EndsWith("notiz.png"" konnte nicht geladen werden!"))
        Assert.Contains("SEEN DB Closed", seen)
        Assert.Contains("BOX Das Bild ""Bild_3_Hund.png"" wurde nicht im Album-Ordner gefunden oder konnte nicht geladen werden!", seen)
        Assert.Contains("SEEN ROW 3|Gelöscht|1", seen)
        Assert.Contains("SEEN ROW 0|neu", seen)
    End Sub

    <Fact>
    Public Sub World_WebLinkPastedAndOpened()
        Dim seen = Run("Links")

        Assert.Contains("SEEN LINKS https://example.org/magie", seen)
        Assert.Equal("xdg-open https://example.org/magie", File.ReadAllText(Install & "host.log").Trim())
    End Sub

    ' The PDF is copied into the research folder, linked, and handed to the PDF viewer by its path.
    <Fact>
    Public Sub Research_PdfAttachedCopiedAndOpened()
        Dim seen = Run("Research")

        Assert.Contains("SEEN ROW Zollgeschichte", seen)
        Assert.Contains("SEEN ROW 1|Zoll_Akte.pdf|0", seen)
        Assert.Contains("SEEN FILES Zoll_Akte.pdf", seen)
        Assert.Equal("AcroRd32.exe " & Install & "Userdata/Recherchen/PDF-Dokumente/Zoll_Akte.pdf", File.ReadAllText(Install & "host.log").Trim())
    End Sub
End Class
