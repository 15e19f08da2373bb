''' <summary>
''' Keeps the locations of a project (table T20_Ort) in memory and on the form Form_Orte, and
''' carries them between the database, the screen and backup files. Load_Orte reads chosen rows into
''' Dyn_Orte, starting at index 1, and makes one button per location whose Tag is that index.
''' Show_Ort copies one entry into the form's controls. Save_Ort writes the controls back, using
''' t_LOC_ID and t_ArrIdx to tell a new record from an existing one. Ort_Loading is set to True
''' whenever code, not the user, fills the controls. Copy_Orte, Backup_Orte and Restore_Orte move
''' location rows, aliases and pictures to another project or through a "## ORT" / "## ALIAS" / "##
''' BILD" text format, and record each old-to-new ID pair in CopyTable.
''' </summary>
Module S1_Orte

    ''' <summary>
    ''' Load_Orte sizes this with ReDim Dyn_Orte(OrtCt) and fills indices 1..OrtCt, so index 0 stays
    ''' empty; each entry's button Tag holds its own index.
    ''' </summary>
    Public Dyn_Orte() As ty_Orte
    Private OrtTabCt As Byte = 0
    ''' <summary>
    ''' Stays -1 until Show_Ort stores the index of the location it has put on the form.
    ''' </summary>
    Public ActOrtIndex As Integer = -1
    ''' <summary>
    ''' Starts as True and is set to True around every block that fills Form_Orte by code;
    ''' Clear_OrteMask, Show_Ort and Load_Orte set it back to False when they finish.
    ''' </summary>
    Public Ort_Loading As Boolean = True

    Public T21_AliasTable() As Long

    Public Structure ty_Aliase
        Dim Alias_ID As Long
        Dim Alias_Name As String
    End Structure

    ''' <summary>
    ''' One location as held in memory; Load_Orte fills each field from the T20_Ort column of the
    ''' same meaning, and btn_Ort is the button made for it in Form_Orte.pan_Buttons.
    ''' </summary>
    Public Structure ty_Orte
        Dim btn_Ort As Windows.Forms.Button
        Dim ID As Long
        Dim Bezeichnung As String
        ''' <summary>
        ''' Kind of location: Show_Ort maps 0 to Landschaft, 1 and 2 to Siedlung, 3 to Bauwerk, 4 to
        ''' Raum, 5 to Gewässer and 6 to Weg; Save_Ort writes 1 for Siedlung.
        ''' </summary>
        Dim Art As Byte
        Dim Lage As String
        ''' <summary>
        ''' Read from T20_Land, but shown and edited in the text box t_ArtSiedlung.
        ''' </summary>
        Dim Land As String
        ''' <summary>
        ''' Comes from column T20_Groesse; the field below comes from T20_Landschaftstypus, so field
        ''' and column names differ here.
        ''' </summary>
        Dim AusdehnungAbmessung As String
        Dim CharakterArchitekturStil As String
        Dim ProfilEinwohnerMaterial As String
        Dim Custom1_Titel As String
        Dim Custom1_Value As String
        Dim Custom2_Titel As String
        Dim Custom2_Value As String
        Dim Custom3_Titel As String
        Dim Custom3_Value As String
        Dim Custom4_Titel As String
        Dim Custom4_Value As String
        ''' <summary>
        ''' The room fields from here down to Licht come from the T20_NeuRaum_* columns; UndSonst
        ''' comes from T20_UndSonst.
        ''' </summary>
        Dim Raumlänge As String
        Dim Raunbreite As String
        Dim Raumhöhe As String
        Dim Raumform As String
        Dim Material As String
        Dim Möblierung As String
        Dim Fenster As String
        Dim Türen As String
        Dim Licht As String
        Dim UndSonst As String
        ''' <summary>
        ''' Load_Orte sets this to False and Save_Ort clears it again for the entry it saved.
        ''' </summary>
        Dim HasChanged As Boolean
    End Structure

    ''' <summary>
    ''' Puts Form_Orte into the state of a new, unsaved location, with Name (empty by default)
    ''' already in the name box.
    ''' </summary>
    Public Sub Clear_OrteMask(Optional Name As String = "")

        With Form_Orte

            Ort_Loading = True

            ' The zeros are what Save_Ort tests: ID 0 makes it create a new T20_Ort row, and array
            ' index 0 makes it write the new ID back into t_LOC_ID instead of touching Dyn_Orte.
            .t_LOC_ID.Text = "0"
            .t_ArrIdx.Text = "0"
            .t_AN_ID.Text = "0"
            .t_Bezeichnung.Text = Name

            ' Landschaft is the default kind, which Save_Ort stores as Art 0.
            .rb_Landschaft.Checked = True
            .t_Lage.Text = ""
            .t_ArtSiedlung.Text = ""
            .t_AusdehnungAbmessung.Text = ""
            .t_CharacterArchitekturStil.Text = ""
            .t_ProfilEinwohnerMaterial.Text = ""
            .t_Custom1.Text = ""
            .t_Custom2.Text = ""
            .t_Custom3.Text = ""
            .t_Custom4.Text = ""
            .t_Custom1Titel.Text = ""
            .t_Custom2Titel.Text = ""
            .t_Custom3Titel.Text = ""
            .t_Custom4Titel.Text = ""

            .t_Raumlänge.Text = ""
            .t_Raunbreite.Text = ""
            .t_Raumhöhe.Text = ""
            .t_Raumform.Text = ""
            .t_Material.Text = ""
            .t_Möblierung.Text = ""
            .t_Fenster.Text = ""
            .t_Türen.Text = ""
            .t_Licht.Text = ""
            .t_UndSonst.Text = ""


            ' The alias entry box is hidden and both grids are emptied, so no alias or
            ' relationship of the location shown before stays on the form.
            .t_NeuerAlias.Text = ""
            .t_NeuerAlias.Visible = False
            .dgv_OrtAliase.Rows.Clear()
            .dgv_Beziehungen.Rows.Clear()

            .btn_Charaktere.BackColor = Col_Charaktere
            .btn_Orte.BackColor = Col_Orte
            .btn_Dinge.BackColor = Col_Dinge

            .btn_Create_Alias.Text = "Neuer Aliasname" ' Neuer Aliasname
            .btn_Create_Alias.Enabled = True

            .btn_Save_Ort.Enabled = True
            ' Same marker that Show_Ort and Save_Ort reset to 0 after loading or saving.
            .btn_Save_Ort.Tag = 0
            Ort_Loading = False

            CurrentName = ""

        End With

    End Sub

    ''' <summary>
    ''' Fills DGV with the project's locations sorted by name and returns True when at least one row
    ''' was found; the connection is opened for reading and closed again inside.
    ''' </summary>
    Public Function Load_OrteListe(PRJ_ID As String, DGV As Windows.Forms.DataGridView) As Boolean

        Dim rst As New ADODB.Recordset

        Dim SearchCriteria As String = ""
        ' The string comparison with "" is true for any non-empty search text; apostrophes are
        ' doubled to fit inside the SQL literal, so O'Hara becomes "and (T20_Bezeichnung like
        ' '%O''Hara%')".
        If Form_Schreibtisch.t_Search_Orte.Text > "" Then SearchCriteria = "and (T20_Bezeichnung like '%" & Replace(Form_Schreibtisch.t_Search_Orte.Text, "'", "''") & "%')"
        DB_OpenForReading()

        ' Only rows with T20_Filter = 0 are listed, which leaves out the rows Delete_Ort marks
        ' with 1; the returned row count decides the function's result.
        Dim ct As Long = ACC_ExecSelect("Select T20_ID, T20_Bezeichnung, T20_ProjektRef, T20_Filter from T20_Ort where (T20_ProjektRef = " & PRJ_ID & ") And (T20_Filter = 0) " & SearchCriteria & " order by T20_Bezeichnung", DGV)
        CloseDBCon()
        Return (ct > 0)

    End Function

    ''' <summary>
    ''' Idx must lie between 1 and the upper bound Load_Orte gave Dyn_Orte; the index is kept in
    ''' ActOrtIndex and in t_ArrIdx so that Save_Ort can find the same entry.
    ''' </summary>
    Public Sub Show_Ort(Idx As Integer)

        '# Zeigt einen Ort aus dem Array auf der Maske an.
        Dim ChaCt As Integer = 0
        Dim OrtCt As Integer = 0
        Dim DingCt As Integer = 0
        Ort_Loading = True
        With Dyn_Orte(Idx)

            ActOrtIndex = Idx
            Form_Orte.Location = WinPos_Orte
            Form_Orte.t_LOC_ID.Text = .ID.ToString
            Form_Orte.t_ArrIdx.Text = Idx.ToString ' Tag
            Form_Orte.t_Bezeichnung.Text = .Bezeichnung
            ' The name is also kept in t_AlteBezeichnung, so Save_Ort can tell whether the user
            ' renamed the location.
            Form_Orte.t_AlteBezeichnung.Text = .Bezeichnung
            ' An Art value outside 0 to 6 matches no case, so the radio buttons keep whatever
            ' state they had before.
            Select Case .Art
                Case 0
                    Form_Orte.rb_Landschaft.Checked = True
                Case 1, 2
                    Form_Orte.rb_Siedlung.Checked = True
                Case 3
                    Form_Orte.rb_Bauwerk.Checked = True
                Case 4
                    Form_Orte.rb_Raum.Checked = True
                Case 5
                    Form_Orte.rb_Gewässer.Checked = True
                Case 6
                    Form_Orte.rb_Weg.Checked = True
            End Select
            Form_Orte.t_Lage.Text = .Lage
            ' Land goes into t_ArtSiedlung, the same pairing that Save_Ort writes back to
            ' T20_Land.
            Form_Orte.t_ArtSiedlung.Text = .Land
            Form_Orte.t_AusdehnungAbmessung.Text = .AusdehnungAbmessung
            Form_Orte.t_CharacterArchitekturStil.Text = .CharakterArchitekturStil
            Form_Orte.t_ProfilEinwohnerMaterial.Text = .ProfilEinwohnerMaterial
            Form_Orte.t_Custom1.Text = .Custom1_Value
            Form_Orte.t_Custom2.Text = .Custom2_Value
            Form_Orte.t_Custom3.Text = .Custom3_Value
            Form_Orte.t_Custom4.Text = .Custom4_Value
            Form_Orte.t_Custom1Titel.Text = .Custom1_Titel
            Form_Orte.t_Custom2Titel.Text = .Custom2_Titel
            Form_Orte.t_Custom3Titel.Text = .Custom3_Titel
            Form_Orte.t_Custom4Titel.Text = .Custom4_Titel

            Form_Orte.t_UndSonst.Text = .UndSonst

            Form_Orte.t_Raumlänge.Text = .Raumlänge
            Form_Orte.t_Raunbreite.Text = .Raunbreite
            Form_Orte.t_Raumhöhe.Text = .Raumhöhe
            Form_Orte.t_Raumform.Text = .Raumform
            Form_Orte.t_Material.Text = .Material
            Form_Orte.t_Möblierung.Text = .Möblierung
            Form_Orte.t_Fenster.Text = .Fenster
            Form_Orte.t_Türen.Text = .Türen
            Form_Orte.t_Licht.Text = .Licht

            ' Aliasnamen anzeigen
            Load_AliasnamenListe(Form_Orte.dgv_OrtAliase, en_TX_Typ.Ort, .ID)

            ' The three counters start at 0 and are read back after the call for the button
            ' captions; with 2 related characters the first button reads "Charakteren (2)".
            Load_Beziehungen(en_Beziehung.Ort, .ID, en_Beziehung.Charakter, Form_Orte.dgv_Beziehungen, ChaCt, OrtCt, DingCt)
            Form_Orte.btn_Charaktere.Text = "Charakteren (" & ChaCt.ToString & ")"
            Form_Orte.btn_Orte.Text = "Orten (" & OrtCt.ToString & ")"
            Form_Orte.btn_Dinge.Text = "Dingen (" & DingCt.ToString & ")"


            Form_Orte.btn_Create_Alias.Enabled = True

            ' Changed-Kennzeichen zurücksetzen
            Form_Orte.btn_Save_Ort.Tag = 0
            ' The form comes to the front with the cursor in the name box, after Ort_Loading has
            ' been in force for all of the assignments above.
            Form_Orte.BringToFront()
            Form_Orte.t_Bezeichnung.Focus()

            Ort_Loading = False

        End With

    End Sub

    ''' <summary>
    ''' LOC_IDs is put as it stands into "T20_ID in (...)", so it must be a comma-separated list of
    ''' IDs such as "4,7,9"; the earlier array entries and buttons are discarded and rebuilt from
    ''' the rows found, sorted by name.
    ''' </summary>
    Public Sub Load_Orte(LOC_IDs As String)

        '# Lädt alle Orte in das Datenbankobjekt-Array und die Tabs der Maske auf.

        Dim rst As New ADODB.Recordset
        ' Rows are stored from index 1 on, and the same number goes into each button's Tag.
        Dim ArrIdx As Integer = 1
        Dim OrtCt As Integer
        Dim OrtName As String = ""
        ' Running x position in pan_Buttons where the next location button is placed.
        Dim ButtonLeft As Integer = 1

        DB_OpenForReading()
        Clear_OrteMask()
        Ort_Loading = True
        ' Old buttons are removed before the new ones are added, so the panel shows only the
        ' locations of this call.
        Form_Orte.pan_Buttons.Controls.Clear()
        OrtCt = ACC_ExecSelect("Select * from T20_Ort where T20_ID in ( " & LOC_IDs & ") order by T20_Bezeichnung asc", rst)
        If OrtCt > 0 Then

            ' ReDim without Preserve gives slots 0..OrtCt and throws away the previous entries;
            ' the loop below fills slots 1..OrtCt.
            ReDim Dyn_Orte(OrtCt)

            While Not rst.EOF

                With Dyn_Orte(ArrIdx)

                    ' Pro Ort wird ein Button mit dessen Namen erstellt.
                    .btn_Ort = New Windows.Forms.Button
                    Set_ButtonStyle(.btn_Ort)
                    ' The click handler can find the matching Dyn_Orte entry through this Tag.
                    .btn_Ort.Tag = ArrIdx
                    .btn_Ort.AutoSize = True
                    OrtName = rst.Fields("T20_Bezeichnung").Value.ToString
                    .btn_Ort.Text = OrtName
                    .btn_Ort.Left = ButtonLeft
                    .btn_Ort.Top = 1
                    .btn_Ort.FlatStyle = Windows.Forms.FlatStyle.Flat
                    .btn_Ort.TabStop = False
                    Form_Orte.pan_Buttons.Controls.Add(.btn_Ort)
                    ' Every location button shares the single handler Form_Orte.Ort_Click.
                    AddHandler .btn_Ort.Click, AddressOf Form_Orte.Ort_Click

                    .ID = rst.Fields("T20_ID").Value
                    ' Calling ToString on a database Null gives an empty string, so missing text
                    ' columns arrive as "".
                    .Bezeichnung = rst.Fields("T20_Bezeichnung").Value.ToString
                    .Art = rst.Fields("T20_Art").Value
                    .Lage = rst.Fields("T20_Lage").Value.ToString
                    .Land = rst.Fields("T20_Land").Value.ToString
                    .AusdehnungAbmessung = rst.Fields("T20_Groesse").Value.ToString
                    .CharakterArchitekturStil = rst.Fields("T20_Landschaftstypus").Value.ToString
                    .ProfilEinwohnerMaterial = rst.Fields("T20_ProfilEinwohnerMaterial").Value.ToString
                    .Custom1_Titel = rst.Fields("T20_Custom1_Titel").Value.ToString
                    ' A title stored as "..." is shown as an empty title box; the same is done for
                    ' each of the four custom titles.
                    If .Custom1_Titel = "..." Then .Custom1_Titel = ""
                    .Custom1_Value = rst.Fields("T20_Custom1_Value").Value.ToString
                    .Custom2_Titel = rst.Fields("T20_Custom2_Titel").Value.ToString
                    If .Custom2_Titel = "..." Then .Custom2_Titel = ""
                    .Custom2_Value = rst.Fields("T20_Custom2_Value").Value.ToString
                    .Custom3_Titel = rst.Fields("T20_Custom3_Titel").Value.ToString
                    If .Custom3_Titel = "..." Then .Custom3_Titel = ""
                    .Custom3_Value = rst.Fields("T20_Custom3_Value").Value.ToString
                    .Custom4_Titel = rst.Fields("T20_Custom4_Titel").Value.ToString
                    If .Custom4_Titel = "..." Then .Custom4_Titel = ""
                    .Custom4_Value = rst.Fields("T20_Custom4_Value").Value.ToString

                    .UndSonst = rst.Fields("T20_UndSonst").Value.ToString

                    .Raumlänge = rst.Fields("T20_NeuRaum_Länge").Value.ToString
                    .Raunbreite = rst.Fields("T20_NeuRaum_Breite").Value.ToString
                    .Raumhöhe = rst.Fields("T20_NeuRaum_Höhe").Value.ToString
                    .Raumform = rst.Fields("T20_NeuRaum_Form").Value.ToString
                    .Material = rst.Fields("T20_NeuRaum_Material").Value.ToString
                    .Fenster = rst.Fields("T20_NeuRaum_Fenster").Value.ToString
                    .Türen = rst.Fields("T20_NeuRaum_Türen").Value.ToString
                    .Licht = rst.Fields("T20_NeuRaum_Licht").Value.ToString
                    .Möblierung = rst.Fields("T20_NeuRaum_Möblierung").Value.ToString

                    .HasChanged = False

                    ' Buttons are AutoSize, so the next one starts 2 pixels after the real width:
                    ' a first button at Left 1 and 80 pixels wide puts the second at Left 83.
                    ButtonLeft += .btn_Ort.Width + 2

                End With

                ArrIdx += 1
                rst.MoveNext()

            End While

        End If

        CloseDBCon()
        With Form_Orte
            ' A minimized form is restored first so that Show and the clicks below act on a
            ' visible window.
            If .WindowState = FormWindowState.Minimized Then .WindowState = FormWindowState.Normal
            .Location = WinPos_Orte
            .Show()
            ' The Charaktere button is clicked first; the first location button is clicked only
            ' when rows were loaded, because Dyn_Orte(1) exists only then.
            .btn_Charaktere.PerformClick()
            ' Den ersten Ort gleich anzeigen...
            If OrtCt > 0 Then Dyn_Orte(1).btn_Ort.PerformClick()
        End With
        Ort_Loading = False


    End Sub

    ''' <summary>
    ''' Returns False without saving when the name is blank or CheckForDuplicates rejects it;
    ''' otherwise it writes the form into the T20_Ort row, optionally renames the location
    ''' throughout the text, refreshes the lists and returns True.
    ''' </summary>
    Public Function Save_Ort() As Boolean

        Dim rst As New ADODB.Recordset
        Dim OrtArt As Byte = 0
        Dim ArrIdx As Integer = 0
        Dim Ort_ID As Long = 0
        Dim NewOrt As Boolean = False
        ' This test runs before any connection is opened, so the early return needs no CloseDBCon.
        If Trim(Form_Orte.t_Bezeichnung.Text) = "" Then Return False

        DB_OpenForWriting()

        With Form_Orte
            ' The text box values are converted to Long and Integer here; Clear_OrteMask and
            ' Show_Ort only ever put numbers into them.
            Ort_ID = .t_LOC_ID.Text
            ' On a False result the connection is closed before returning, and nothing has been
            ' written yet.
            If Not CheckForDuplicates(.t_Bezeichnung.Text, "T20_Ort", Ort_ID) Then
                CloseDBCon()
                Return False
            End If
            ArrIdx = .t_ArrIdx.Text
            ' ID 0 means a new location: a row is created for the current project; otherwise the
            ' ID comes from the Dyn_Orte entry named by t_ArrIdx rather than from the text box.
            If Ort_ID = 0 Then
                Ort_ID = CreateOrtRec(Form_Schreibtisch.t_PRJ_ID.Text)
                NewOrt = True
            Else
                Ort_ID = Dyn_Orte(ArrIdx).ID
            End If

            ' The fields are written only when exactly one row with this ID is found; in any other
            ' case the method skips the write and still carries on.
            If ACC_ExecSelect("Select * from T20_Ort where T20_ID = " & Ort_ID.ToString, rst) = 1 Then

                rst.Fields("T20_Bezeichnung").Value = .t_Bezeichnung.Text
                ' The radio buttons are exclusive, so at most one of these assignments takes
                ' effect; if none is checked, Art is stored as 0.
                If .rb_Landschaft.Checked = True Then OrtArt = 0
                If .rb_Siedlung.Checked = True Then OrtArt = 1
                If .rb_Bauwerk.Checked = True Then OrtArt = 3
                If .rb_Raum.Checked = True Then OrtArt = 4
                If .rb_Gewässer.Checked = True Then OrtArt = 5
                If .rb_Weg.Checked = True Then OrtArt = 6
                rst.Fields("T20_Art").Value = OrtArt
                rst.Fields("T20_Lage").Value = .t_Lage.Text
                rst.Fields("T20_Land").Value = .t_ArtSiedlung.Text
                rst.Fields("T20_Groesse").Value = .t_AusdehnungAbmessung.Text
                rst.Fields("T20_Landschaftstypus").Value = .t_CharacterArchitekturStil.Text
                rst.Fields("T20_ProfilEinwohnerMaterial").Value = .t_ProfilEinwohnerMaterial.Text
                rst.Fields("T20_Custom1_Titel").Value = .t_Custom1Titel.Text
                rst.Fields("T20_Custom1_Value").Value = .t_Custom1.Text
                rst.Fields("T20_Custom2_Titel").Value = .t_Custom2Titel.Text
                rst.Fields("T20_Custom2_Value").Value = .t_Custom2.Text
                rst.Fields("T20_Custom3_Titel").Value = .t_Custom3Titel.Text
                rst.Fields("T20_Custom3_Value").Value = .t_Custom3.Text
                rst.Fields("T20_Custom4_Titel").Value = .t_Custom4Titel.Text
                rst.Fields("T20_Custom4_Value").Value = .t_Custom4.Text

                rst.Fields("T20_UndSonst").Value = .t_UndSonst.Text

                rst.Fields("T20_NeuRaum_Länge").Value = .t_Raumlänge.Text
                rst.Fields("T20_NeuRaum_Breite").Value = .t_Raunbreite.Text
                rst.Fields("T20_NeuRaum_Höhe").Value = .t_Raumhöhe.Text
                rst.Fields("T20_NeuRaum_Form").Value = .t_Raumform.Text
                rst.Fields("T20_NeuRaum_Material").Value = .t_Material.Text
                rst.Fields("T20_NeuRaum_Fenster").Value = .t_Fenster.Text
                rst.Fields("T20_NeuRaum_Türen").Value = .t_Türen.Text
                rst.Fields("T20_NeuRaum_Licht").Value = .t_Licht.Text
                rst.Fields("T20_NeuRaum_Möblierung").Value = .t_Möblierung.Text

                rst.Update()
                rst.Close()
            End If

            .btn_Create_Alias.Enabled = True

            ' Index 0 means the form was prepared by Clear_OrteMask; writing the new ID into
            ' t_LOC_ID makes a second save update this row instead of creating another.
            If ArrIdx = 0 Then
                .t_LOC_ID.Text = Ort_ID.ToString
            Else
                Dyn_Orte(.t_ArrIdx.Text).HasChanged = False
            End If
            .btn_Save_Ort.Tag = 0

            ' Only an existing location whose name differs from the one it was loaded with
            ' triggers the question; on Yes, ChangeNamesAllover receives the old and new name for
            ' the whole project.
            If .t_Bezeichnung.Text <> .t_AlteBezeichnung.Text And Not NewOrt Then
                If MsgBox("Möchtest Du den Namen des Ortes im gesamten Text ändern?", vbYesNo, "Automatische Umbenennung") = vbYes Then
                    ChangeNamesAllover(Form_Schreibtisch.t_PRJ_ID.Text, .t_AlteBezeichnung.Text, .t_Bezeichnung.Text, "Die Bezeichnung des Ortes")
                End If
            End If
            ' The new name becomes the reference, so saving again without changes does not ask
            ' again.
            .t_AlteBezeichnung.Text = .t_Bezeichnung.Text

        End With

        ' The write connection is closed before Load_Orte, which opens its own connection for
        ' reading.
        CloseDBCon()
        ' After a new location is created, Dyn_Orte and the buttons are rebuilt to hold only that
        ' location; the desk list and Find_Datenbankobjekte are refreshed in either case.
        If NewOrt Then Load_Orte(Ort_ID.ToString)
        Load_OrteListe(Form_Schreibtisch.t_PRJ_ID.Text, Form_Schreibtisch.dgv_Orte)
        Find_Datenbankobjekte()
        Return True

    End Function

    ''' <summary>
    ''' Marks the location as deleted with T20_Filter = 1 instead of removing the row, deletes its
    ''' aliases, relationships and album, and returns a report with one line for each.
    ''' </summary>
    Public Function Delete_Ort(PRJ_ID As Long, ID As Long) As String

        Dim Opened As Boolean = False
        Dim Aliase As String = "   Gelöschte Aliase: "
        Dim Pics As String = "   Gelöschte Bilder: "
        Dim BezCt As Integer = 0

        ' A write connection is opened only when DBConIsOpen is not 2, and Opened makes sure only
        ' a connection opened here is closed here, so a caller's open connection stays open.
        If DBConIsOpen <> 2 Then
            DB_OpenForWriting()
            Opened = True
        End If

        SetDBTableValue1("T20_Ort", ID, "T20_Filter", 1)

        Aliase &= Delete_Aliasnamen(en_TX_Typ.Ort, ID)
        BezCt = DeleteBeziehungen(en_Beziehung.Ort, ID.ToString)
        Pics &= Delete_Album(en_TX_Typ.Ort, ID)

        If Opened Then CloseDBCon()
        ' With 3 relationships removed, the middle line reads "   Gelöschte Beziehungen: 3"; the
        ' alias and picture lines hold whatever the delete helpers returned.
        Return Aliase & vbCrLf & "   Gelöschte Beziehungen: " & BezCt.ToString & vbCrLf & Pics & vbCrLf

    End Function

    ''' <summary>
    ''' Gives every location of PRJ_ID with T20_Filter = 0 a new row in NewPRJ_ID with the same
    ''' column values, then copies its aliases and pictures; returns False when PRJ_ID is 0 or a
    ''' newly created row cannot be read back.
    ''' </summary>
    Public Function Copy_Orte(PRJ_ID As Long, NewPRJ_ID As Long) As Boolean

        Dim OldRst As New ADODB.Recordset
        Dim NewRst As New ADODB.Recordset
        Dim AliasRst As New ADODB.Recordset
        Dim AlbumRst As New ADODB.Recordset
        Dim NewID As Long = 0
        Dim NewPic_ID As Long = 0
        Dim CopyItem As ty_CopyTable
        Dim NewAlbumID As Long = 0
        Dim FInfo As System.IO.FileInfo
        Dim NewFilename As String = ""
        Dim Filename As String = ""
        If PRJ_ID = 0 Then Return False
        DB_OpenForWriting()
        Dim LocCt As Integer = ACC_ExecSelect("Select * from T20_Ort where (T20_ProjektRef = " & PRJ_ID.ToString & ") and (T20_Filter = 0)", OldRst)
        Dim OldID As Long = 0
        While Not OldRst.EOF

            OldID = OldRst.Fields("T20_ID").Value
            ' The row created here is empty apart from what CreateOrtRec sets, so it is read back
            ' and filled below.
            NewID = CreateOrtRec(NewPRJ_ID)
            Dim ct As Integer = ACC_ExecSelect("Select * from T20_Ort where (T20_ID = " & NewID.ToString & ")", NewRst)
            If ct = 1 Then

                ' ### Copy-Tabelle befüllen ###
                CopyItem = New ty_CopyTable
                CopyItem.Typ = en_Beziehung.Ort
                CopyItem.Orig_ID = OldID
                ' The old-to-new ID pair is recorded before any column is copied.
                CopyItem.New_ID = NewRst.Fields("T20_ID").Value
                CopyTable.Add(CopyItem)


                NewRst.Fields("T20_ProjektRef").Value = NewPRJ_ID
                NewRst.Fields("T20_Bezeichnung").Value = OldRst.Fields("T20_Bezeichnung").Value
                NewRst.Fields("T20_Art").Value = OldRst.Fields("T20_Art").Value
                NewRst.Fields("T20_Lage").Value = OldRst.Fields("T20_Lage").Value
                NewRst.Fields("T20_Land").Value = OldRst.Fields("T20_Land").Value
                NewRst.Fields("T20_Landschaftstypus").Value = OldRst.Fields("T20_Landschaftstypus").Value
                NewRst.Fields("T20_ProfilEinwohnerMaterial").Value = OldRst.Fields("T20_ProfilEinwohnerMaterial").Value
                NewRst.Fields("T20_Groesse").Value = OldRst.Fields("T20_Groesse").Value
                NewRst.Fields("T20_Custom1_Titel").Value = OldRst.Fields("T20_Custom1_Titel").Value
                NewRst.Fields("T20_Custom1_Value").Value = OldRst.Fields("T20_Custom1_Value").Value
                NewRst.Fields("T20_Custom2_Titel").Value = OldRst.Fields("T20_Custom2_Titel").Value
                NewRst.Fields("T20_Custom2_Value").Value = OldRst.Fields("T20_Custom2_Value").Value
                NewRst.Fields("T20_Custom3_Titel").Value = OldRst.Fields("T20_Custom3_Titel").Value
                NewRst.Fields("T20_Custom3_Value").Value = OldRst.Fields("T20_Custom3_Value").Value
                NewRst.Fields("T20_Custom4_Titel").Value = OldRst.Fields("T20_Custom4_Titel").Value
                NewRst.Fields("T20_Custom4_Value").Value = OldRst.Fields("T20_Custom4_Value").Value

                NewRst.Fields("T20_UndSonst").Value = OldRst.Fields("T20_UndSonst").Value

                NewRst.Fields("T20_NeuRaum_Länge").Value = OldRst.Fields("T20_NeuRaum_Länge").Value
                NewRst.Fields("T20_NeuRaum_Breite").Value = OldRst.Fields("T20_NeuRaum_Breite").Value
                NewRst.Fields("T20_NeuRaum_Höhe").Value = OldRst.Fields("T20_NeuRaum_Höhe").Value
                NewRst.Fields("T20_NeuRaum_Form").Value = OldRst.Fields("T20_NeuRaum_Form").Value
                NewRst.Fields("T20_NeuRaum_Material").Value = OldRst.Fields("T20_NeuRaum_Material").Value
                NewRst.Fields("T20_NeuRaum_Fenster").Value = OldRst.Fields("T20_NeuRaum_Fenster").Value
                NewRst.Fields("T20_NeuRaum_Türen").Value = OldRst.Fields("T20_NeuRaum_Türen").Value
                NewRst.Fields("T20_NeuRaum_Licht").Value = OldRst.Fields("T20_NeuRaum_Licht").Value
                NewRst.Fields("T20_NeuRaum_Möblierung").Value = OldRst.Fields("T20_NeuRaum_Möblierung").Value

                ' The copy is active (Filter 0) and is marked as changed by the logged-in user
                ' today.
                NewRst.Fields("T20_Filter").Value = 0
                NewRst.Fields("T20_ChangedBy").Value = LoginUserId
                NewRst.Fields("T20_ChangedOn").Value = Today


                NewRst.Update()
                NewRst.Close()

                ' Nun die Aliasnamen kopieren
                ct = ACC_ExecSelect("Select * from T08_Aliasname where (T08_ProjektRef = " & PRJ_ID.ToString & ") and (T08_DataTyp = " & en_TX_Typ.Ort & ") and (T08_DataRef = " & OldID.ToString & ")", AliasRst)
                While Not AliasRst.EOF
                    CreateAliasNameRec(NewPRJ_ID, AliasRst.Fields("T08_Bezeichnung").Value.ToString, AliasRst.Fields("T08_DataTyp").Value, NewID)
                    AliasRst.MoveNext()
                End While
                AliasRst.Close()

                ' Alle Bilder kopieren
                ct = ACC_ExecSelect("Select * from T41_Album where (T41_TX_Typ = " & en_TX_Typ.Ort & ") and (T41_TX_Ref = " & OldID.ToString & ") and (T41_Filter = 0)", AlbumRst)
                If ct > 0 Then
                    While Not AlbumRst.EOF

                        FInfo = New System.IO.FileInfo(AlbumPath & AlbumRst.Fields("T41_Filename").Value.ToString)
                        If FInfo.Exists Then
                            NewAlbumID = CreateAlbumRec()

                            Filename = AlbumRst.Fields("T41_Filename").Value.ToString
                            ' The new name is the old name without its last 4 characters plus "_"
                            ' and the new album ID plus those 4 characters: for ID 123 and
                            ' "marktplatz_nord.jpg", MaxLen is 40 and the result is
                            ' "marktplatz_nord_123.jpg".
                            Dim Ext As String = Right(Filename, 4)
                            Dim Part2 As String = "_" & NewAlbumID.ToString
                            Dim MaxLen As Integer = 44 - Len(Part2)
                            ' Names longer than MaxLen are cut to their first MaxLen characters
                            ' before the suffix and extension are added, so the result has at most
                            ' 44 characters plus the extension.
                            If Len(Filename) > MaxLen Then
                                NewFilename = Microsoft.VisualBasic.Left(Filename, MaxLen) & Part2 & Ext
                            Else
                                NewFilename = Microsoft.VisualBasic.Left(Filename, (Len(Filename) - 4)) & Part2 & Ext
                            End If
                            ' The file is copied, overwriting any file of that name, before the
                            ' album row is given its owner, title and file name.
                            FInfo.CopyTo(AlbumPath & NewFilename, True)
                            ' ### Eigentliches Kopieren der Bild-Datei ###

                            SetDBTableValues("T41_Album", NewAlbumID, "T41_TX_Typ", en_TX_Typ.Ort, "T41_TX_Ref", NewID)
                            SetDBTableValues("T41_Album", NewAlbumID, "T41_Bezeichnung", AlbumRst.Fields("T41_Bezeichnung").Value.ToString, "T41_Filename", NewFilename)

                        End If

                        AlbumRst.MoveNext()
                    End While
                End If
                AlbumRst.Close()

            Else
                ' Locations copied before this point stay in the new project; OldRst and the
                ' connection are closed before returning False.
                MsgBox("Ort mit ID " & NewID.ToString & " nicht gefunden!", MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
                OldRst.Close()
                CloseDBCon()
                Return False
            End If

            OldRst.MoveNext()

        End While
        OldRst.Close()
        CloseDBCon()
        Return True

    End Function

    ''' <summary>
    ''' Writes each active location as a block of key=value lines between "## ORT" and "## ORT
    ''' ENDE", followed by its "## ALIAS" and "## BILD" blocks, and copies the picture files into
    ''' DestPath; Restore_Orte reads the lines back in exactly this order.
    ''' </summary>
    Public Function Backup_Orte(PRJ_ID As Long, ByRef TF As System.IO.StreamWriter, DestPath As String) As Boolean

        Dim OldRst As New ADODB.Recordset
        Dim AliasRst As New ADODB.Recordset
        Dim AlbumRst As New ADODB.Recordset
        Dim CopyItem As ty_CopyTable
        Dim NewPic_ID As Long = 0
        Dim OldID As String = ""

        DB_OpenForReading()

        Dim PrjForm As Form_Projekt = Form_Projekt

        Dim LocCt As Integer = ACC_ExecSelect("Select * from T20_Ort where (T20_ProjektRef = " & PRJ_ID.ToString & ") and (T20_Filter = 0)", OldRst)
        Dim PicFile As System.IO.FileInfo
        If LocCt > 0 Then

            While Not OldRst.EOF

                OldID = OldRst.Fields("T20_ID").Value.ToString

                ' ### Copy-Tabelle befüllen ###
                CopyItem = New ty_CopyTable
                CopyItem.Typ = en_Beziehung.Ort
                CopyItem.Orig_ID = OldID
                CopyItem.New_ID = 1 ' Nur weil irgend etwas in das Feld gehört
                CopyTable.Add(CopyItem)

                ' TABELLE AUSGEBEN
                TF.WriteLine("## ORT")
                ' The old ID is the first line of the block, because Restore_Orte reads it first
                ' to fill CopyTable.
                TF.WriteLine("T20_ID=" & OldID)
                TF.WriteLine("T20_Bezeichnung=" & OldRst.Fields("T20_Bezeichnung").Value.ToString)
                TF.WriteLine("T20_Art=" & OldRst.Fields("T20_Art").Value.ToString)
                TF.WriteLine("T20_Lage=" & OldRst.Fields("T20_Lage").Value.ToString)
                TF.WriteLine("T20_Land=" & OldRst.Fields("T20_Land").Value.ToString)
                TF.WriteLine("T20_Landschaftstypus=" & OldRst.Fields("T20_Landschaftstypus").Value.ToString)
                TF.WriteLine("T20_ProfilEinwohnerMaterial=" & OldRst.Fields("T20_ProfilEinwohnerMaterial").Value.ToString)
                TF.WriteLine("T20_Groesse=" & OldRst.Fields("T20_Groesse").Value.ToString)
                TF.WriteLine("T20_Custom1_Titel=" & OldRst.Fields("T20_Custom1_Titel").Value.ToString)
                TF.WriteLine("T20_Custom1_Value=" & OldRst.Fields("T20_Custom1_Value").Value.ToString)
                TF.WriteLine("T20_Custom2_Titel=" & OldRst.Fields("T20_Custom2_Titel").Value.ToString)
                TF.WriteLine("T20_Custom2_Value=" & OldRst.Fields("T20_Custom2_Value").Value.ToString)
                TF.WriteLine("T20_Custom3_Titel=" & OldRst.Fields("T20_Custom3_Titel").Value.ToString)
                TF.WriteLine("T20_Custom3_Value=" & OldRst.Fields("T20_Custom3_Value").Value.ToString)
                TF.WriteLine("T20_Custom4_Titel=" & OldRst.Fields("T20_Custom4_Titel").Value.ToString)
                TF.WriteLine("T20_Custom4_Value=" & OldRst.Fields("T20_Custom4_Value").Value.ToString)
                TF.WriteLine("T20_UndSonst=" & OldRst.Fields("T20_UndSonst").Value.ToString)

                TF.WriteLine("T20_NeuRaum_Länge=" & OldRst.Fields("T20_NeuRaum_Länge").Value.ToString)
                TF.WriteLine("T20_NeuRaum_Breite=" & OldRst.Fields("T20_NeuRaum_Breite").Value.ToString)
                TF.WriteLine("T20_NeuRaum_Höhe=" & OldRst.Fields("T20_NeuRaum_Höhe").Value.ToString)
                TF.WriteLine("T20_NeuRaum_Form=" & OldRst.Fields("T20_NeuRaum_Form").Value.ToString)
                TF.WriteLine("T20_NeuRaum_Material=" & OldRst.Fields("T20_NeuRaum_Material").Value.ToString)
                TF.WriteLine("T20_NeuRaum_Fenster=" & OldRst.Fields("T20_NeuRaum_Fenster").Value.ToString)
                TF.WriteLine("T20_NeuRaum_Türen=" & OldRst.Fields("T20_NeuRaum_Türen").Value.ToString)
                TF.WriteLine("T20_NeuRaum_Licht=" & OldRst.Fields("T20_NeuRaum_Licht").Value.ToString)
                TF.WriteLine("T20_NeuRaum_Möblierung=" & OldRst.Fields("T20_NeuRaum_Möblierung").Value.ToString)

                TF.WriteLine("## ORT ENDE")

                ' Nun die Aliasnamen ausgeben
                If ACC_ExecSelect("Select * from T08_Aliasname where (T08_ProjektRef = " & PRJ_ID.ToString & ") and (T08_DataTyp = " & en_TX_Typ.Ort & ") and (T08_DataRef = " & OldID & ")", AliasRst) > 0 Then
                    While Not AliasRst.EOF
                        TF.WriteLine("## ALIAS")
                        TF.WriteLine("T08_Bezeichnung=" & AliasRst.Fields("T08_Bezeichnung").Value.ToString)
                        TF.WriteLine("T08_DataTyp=" & AliasRst.Fields("T08_DataTyp").Value.ToString)
                        TF.WriteLine("## ALIAS ENDE")
                        AliasRst.MoveNext()
                    End While
                End If
                AliasRst.Close()

                ' Alle Bilder kopieren
                If ACC_ExecSelect("Select * from T41_Album where (T41_TX_Typ = " & en_TX_Typ.Ort & ") and (T41_TX_Ref = " & OldID & ") and (T41_Filter = 0)", AlbumRst) > 0 Then
                    While Not AlbumRst.EOF
                        PicFile = New System.IO.FileInfo(AlbumPath & AlbumRst.Fields("T41_Filename").Value.ToString)
                        If PicFile.Exists Then
                            TF.WriteLine("## BILD")
                            TF.WriteLine("T41_Bezeichnung=" & AlbumRst.Fields("T41_Bezeichnung").Value.ToString)
                            TF.WriteLine("T41_Filename=" & AlbumRst.Fields("T41_Filename").Value.ToString)
                            TF.WriteLine("T41_Weblink=" & AlbumRst.Fields("T41_Weblink").Value.ToString)
                            TF.WriteLine("## BILD ENDE")

                            ' ### Eigentliches Kopieren der Bild-Datei ###
                            Dim Filename As String = AlbumRst.Fields("T41_Filename").Value.ToString
                            ' The file keeps its name and lands directly in DestPath, which is
                            ' where Restore_Orte later looks for it under TempFO.
                            If Filename > "" Then PicFile.CopyTo(DestPath & "\" & Filename, True)

                        End If

                        AlbumRst.MoveNext()
                    End While
                End If
                AlbumRst.Close()
                OldRst.MoveNext()
            End While

        End If
        OldRst.Close()
        CloseDBCon()
        Return True

    End Function

    ''' <summary>
    ''' Reads a backup stream line by line and creates new rows under NewPRJ_ID; each "## ALIAS" and
    ''' "## BILD" block is attached to NewLocationID, the location restored last, so these blocks
    ''' must follow their "## ORT" block.
    ''' </summary>
    Public Function Restore_Orte(NewPRJ_ID As Long, TF As System.IO.StreamReader, TempFO As String) As Boolean

        Dim Rst As New ADODB.Recordset
        Dim AliasRst As New ADODB.Recordset
        Dim AlbumRst As New ADODB.Recordset
        Dim NewAlbumID As Long = 0
        Dim NewLocationID As Long = 0

        Dim CopyItem As ty_CopyTable
        Dim AliasName As String
        Dim DataTyp As Byte
        Dim NewPic_ID As Long = 0
        Dim OldID As Long = 0
        DB_OpenForWriting()
        ' One line is read per pass; after a block has been handled, Such holds its end line, so
        ' the later marker checks in the same pass do not match it.
        While Not TF.EndOfStream

            Dim Such As String = TF.ReadLine

            If Such = "## ORT" Then

                ' ## PROGRAMMABLÄUFE ##
                NewLocationID = CreateOrtRec(NewPRJ_ID)
                Dim ct As Integer = ACC_ExecSelect("Select * from T20_Ort where (T20_ID = " & NewLocationID.ToString & ")", Rst)
                If ct = 1 Then

                    ' The TFRead_ helpers get the expected key and a default, and are called in
                    ' the same order in which Backup_Orte wrote the lines.
                    OldID = TFRead_Long("T20_ID", TF, 0)

                    ' ### Copy-Tabelle befüllen ###
                    CopyItem = New ty_CopyTable
                    CopyItem.Typ = en_Beziehung.Ort
                    CopyItem.Orig_ID = OldID
                    ' The old ID from the file is paired with the new row's ID.
                    CopyItem.New_ID = NewLocationID
                    CopyTable.Add(CopyItem)

                    ' FELDER BEFÜLLEN ###
                    ' ## ACHTUNG: Die Reihenfolge darf auf keinen Fall geändert werden!!! ###
                    Rst.Fields("T20_ProjektRef").Value = NewPRJ_ID
                    Rst.Fields("T20_Bezeichnung").Value = TFRead_String("T20_Bezeichnung", TF, "")
                    Rst.Fields("T20_Art").Value = TFRead_Byte("T20_Art", TF, 0)
                    Rst.Fields("T20_Lage").Value = TFRead_String("T20_Lage", TF, "")
                    Rst.Fields("T20_Land").Value = TFRead_String("T20_Land", TF, "")
                    Rst.Fields("T20_Landschaftstypus").Value = TFRead_String("T20_Landschaftstypus", TF, "")
                    Rst.Fields("T20_ProfilEinwohnerMaterial").Value = TFRead_String("T20_ProfilEinwohnerMaterial", TF, "")
                    Rst.Fields("T20_Groesse").Value = TFRead_String("T20_Groesse", TF, "")
                    Rst.Fields("T20_Custom1_Titel").Value = TFRead_String("T20_Custom1_Titel", TF, "")
                    Rst.Fields("T20_Custom1_Value").Value = TFRead_String("T20_Custom1_Value", TF, "")
                    Rst.Fields("T20_Custom2_Titel").Value = TFRead_String("T20_Custom2_Titel", TF, "")
                    Rst.Fields("T20_Custom2_Value").Value = TFRead_String("T20_Custom2_Value", TF, "")
                    Rst.Fields("T20_Custom3_Titel").Value = TFRead_String("T20_Custom3_Titel", TF, "")
                    Rst.Fields("T20_Custom3_Value").Value = TFRead_String("T20_Custom3_Value", TF, "")
                    Rst.Fields("T20_Custom4_Titel").Value = TFRead_String("T20_Custom4_Titel", TF, "")
                    Rst.Fields("T20_Custom4_Value").Value = TFRead_String("T20_Custom4_Value", TF, "")
                    Rst.Fields("T20_UndSonst").Value = TFRead_String("T20_UndSonst", TF, "")


                    Rst.Fields("T20_NeuRaum_Länge").Value = TFRead_String("T20_NeuRaum_Länge", TF, "")
                    Rst.Fields("T20_NeuRaum_Breite").Value = TFRead_String("T20_NeuRaum_Breite", TF, "")
                    Rst.Fields("T20_NeuRaum_Höhe").Value = TFRead_String("T20_NeuRaum_Höhe", TF, "")
                    Rst.Fields("T20_NeuRaum_Form").Value = TFRead_String("T20_NeuRaum_Form", TF, "")
                    Rst.Fields("T20_NeuRaum_Material").Value = TFRead_String("T20_NeuRaum_Material", TF, "")
                    Rst.Fields("T20_NeuRaum_Fenster").Value = TFRead_String("T20_NeuRaum_Fenster", TF, "")
                    Rst.Fields("T20_NeuRaum_Türen").Value = TFRead_String("T20_NeuRaum_Türen", TF, "")
                    Rst.Fields("T20_NeuRaum_Licht").Value = TFRead_String("T20_NeuRaum_Licht", TF, "")
                    Rst.Fields("T20_NeuRaum_Möblierung").Value = TFRead_String("T20_NeuRaum_Möblierung", TF, "")


                    Rst.Fields("T20_Filter").Value = 0
                    Rst.Fields("T20_ChangedBy").Value = LoginUserId
                    Rst.Fields("T20_ChangedOn").Value = Today

                End If
                Rst.UpdateBatch()
                Rst.Close()

                ' The line after the fields is taken as the end marker; the If has an empty body,
                ' so any other line is consumed with no effect.
                Such = TF.ReadLine
                If Such <> "## ORT ENDE" Then ' Nur zum Test

                End If
            End If

            ' DataTyp is taken from the file, and the alias is created for the new project and the
            ' location restored last.
            If Such = "## ALIAS" Then

                AliasName = TFRead_String("T08_Bezeichnung", TF, "")
                DataTyp = TFRead_Byte("T08_DataTyp", TF, 0)

                CreateAliasNameRec(NewPRJ_ID, AliasName, DataTyp, NewLocationID)

                Such = TF.ReadLine
                If Such <> "## ALIAS ENDE" Then ' Nur zum Test

                End If

            End If

            If Such = "## BILD" Then

                Dim PicTitle As String = TFRead_String("T41_Bezeichnung", TF, "")
                Dim PicFilename As String = TFRead_String("T41_Filename", TF, "")
                Dim PicWeblink As String = TFRead_String("T41_Weblink", TF, "")

                Dim PicFile As New System.IO.FileInfo(TempFO & "\" & PicFilename)
                ' The name must have no directory part (it equals its own GetFileName) and the
                ' file must exist in TempFO; otherwise a message names the missing file and no
                ' album row is created.
                If PicFilename = System.IO.Path.GetFileName(PicFilename) AndAlso PicFile.Exists Then
                    NewAlbumID = CreateAlbumRec(20, NewLocationID, PicTitle, PicFilename, PicWeblink)
                    Dim NewFile As New System.IO.FileInfo(AlbumPath & PicFilename)
                    ' When AlbumPath already holds a file of that name, the restored file is
                    ' renamed with "_" and the new album ID, in the same way as in Copy_Orte, and
                    ' the album row gets the new name; otherwise it is moved under its original
                    ' name.
                    If NewFile.Exists Then
                        Dim Filename As String = ""
                        Dim Ext As String = Right(PicFilename, 4)
                        Dim Part2 As String = "_" & NewAlbumID.ToString
                        Dim MaxLen As Integer = 44 - Len(Part2)
                        If Len(PicFilename) > MaxLen Then
                            Filename = Microsoft.VisualBasic.Left(PicFilename, MaxLen) & Part2 & Ext
                        Else
                            Filename = Microsoft.VisualBasic.Left(PicFilename, (Len(PicFilename) - 4)) & Part2 & Ext
                        End If
                        PicFile.MoveTo(AlbumPath & Filename)
                        SetDBTableValue1("T41_Album", NewAlbumID, "T41_Filename", Filename, False)
                    Else
                        PicFile.MoveTo(AlbumPath & PicFilename)
                    End If
                Else
                    MsgBox(PicFilename & " ist nicht im Zip-Paket enthalten!", MsgBoxStyle.Exclamation, "SYTEMFEHLER (Fehlende Bild-Datei)")
                End If
                ' The end-marker line of the picture block is consumed here, in the same way as
                ' for the other blocks.
                Such = TF.ReadLine
                If Such <> "## BILD ENDE" Then ' Nur zum Test

                End If
            End If

        End While
        CloseDBCon()
        Return True

    End Function

End Module
