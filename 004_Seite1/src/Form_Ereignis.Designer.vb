<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Ereignis
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_Ereignis = New System.Windows.Forms.Label()
        Me.t_Ereignis = New System.Windows.Forms.TextBox()
        Me.pan_Dauer = New System.Windows.Forms.Panel()
        Me.rb_Tagesabschnitt = New System.Windows.Forms.RadioButton()
        Me.rb_ganztägig = New System.Windows.Forms.RadioButton()
        Me.rb_mehrtägig = New System.Windows.Forms.RadioButton()
        Me.lbl_Datum = New System.Windows.Forms.Label()
        Me.dt_StartDatum = New System.Windows.Forms.DateTimePicker()
        Me.pan_Uhrzeit = New System.Windows.Forms.Panel()
        Me.lbl_Von = New System.Windows.Forms.Label()
        Me.cb_ZeitVon = New System.Windows.Forms.ComboBox()
        Me.cb_MinuteVon = New System.Windows.Forms.ComboBox()
        Me.lbl_Bis = New System.Windows.Forms.Label()
        Me.cb_ZeitBis = New System.Windows.Forms.ComboBox()
        Me.cb_MinuteBis = New System.Windows.Forms.ComboBox()
        Me.pan_Enddatum = New System.Windows.Forms.Panel()
        Me.lbl_EndDatum = New System.Windows.Forms.Label()
        Me.dt_EndDatum = New System.Windows.Forms.DateTimePicker()
        Me.ch_Loop = New System.Windows.Forms.CheckBox()
        Me.pan_RadioLoop = New System.Windows.Forms.Panel()
        Me.rb_Dummy1 = New System.Windows.Forms.RadioButton()
        Me.rb_täglich = New System.Windows.Forms.RadioButton()
        Me.rb_wöchentlich = New System.Windows.Forms.RadioButton()
        Me.rb_monatlich = New System.Windows.Forms.RadioButton()
        Me.rb_jährlich = New System.Windows.Forms.RadioButton()
        Me.rb_X_Tage = New System.Windows.Forms.RadioButton()
        Me.nud_X_Tage = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Tage = New System.Windows.Forms.Label()
        Me.pan_RadioEndLoop = New System.Windows.Forms.Panel()
        Me.rb_NoEnd = New System.Windows.Forms.RadioButton()
        Me.rb_EndeNach = New System.Windows.Forms.RadioButton()
        Me.nud_LoopCt = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Termine = New System.Windows.Forms.Label()
        Me.lbl_LoopHinweise = New System.Windows.Forms.Label()
        Me.lbl_LoopCreate = New System.Windows.Forms.Label()
        Me.pb_LoopCreate = New System.Windows.Forms.ProgressBar()
        Me.pan_Anzeige = New System.Windows.Forms.Panel()
        Me.lbl_Beteiligte = New System.Windows.Forms.Label()
        Me.dgv_Beteiligte = New System.Windows.Forms.DataGridView()
        Me.col_Beteiligte_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Beteiligte_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_Ort = New System.Windows.Forms.Label()
        Me.t_EreignisOrt = New System.Windows.Forms.TextBox()
        Me.lbl_Kapitel = New System.Windows.Forms.Label()
        Me.dgv_Kapitel = New System.Windows.Forms.DataGridView()
        Me.col_Kapitel_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Kapitel_Nr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Kapitel_Titel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pan_Auswahl = New System.Windows.Forms.Panel()
        Me.lbl_AuswahlCharaktere = New System.Windows.Forms.Label()
        Me.dgv_Charaktere = New System.Windows.Forms.DataGridView()
        Me.col_Charaktere_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Charaktere_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_AuswahlOrte = New System.Windows.Forms.Label()
        Me.dgv_Orte = New System.Windows.Forms.DataGridView()
        Me.col_Orte_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Orte_Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_AuswahlKapitel = New System.Windows.Forms.Label()
        Me.dgv_Kapitelliste = New System.Windows.Forms.DataGridView()
        Me.col_Kapitelliste_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Kapitelliste_Nr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_Kapitelliste_Titel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.t_ER_ID = New System.Windows.Forms.TextBox()
        Me.t_ERLoop_ID = New System.Windows.Forms.TextBox()
        Me.t_CAL_ID = New System.Windows.Forms.TextBox()
        Me.t_Ort_ID = New System.Windows.Forms.TextBox()
        Me.btn_Select = New System.Windows.Forms.Button()
        Me.btn_Delete_Ereignis = New System.Windows.Forms.Button()
        Me.btn_Save_Ereignis = New System.Windows.Forms.Button()
        Me.pan_Dauer.SuspendLayout()
        Me.pan_Uhrzeit.SuspendLayout()
        Me.pan_Enddatum.SuspendLayout()
        Me.pan_RadioLoop.SuspendLayout()
        CType(Me.nud_X_Tage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_RadioEndLoop.SuspendLayout()
        CType(Me.nud_LoopCt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Anzeige.SuspendLayout()
        CType(Me.dgv_Beteiligte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_Kapitel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Auswahl.SuspendLayout()
        CType(Me.dgv_Charaktere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_Orte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_Kapitelliste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_Ereignis
        '
        Me.lbl_Ereignis.Location = New System.Drawing.Point(10, 12)
        Me.lbl_Ereignis.Name = "lbl_Ereignis"
        Me.lbl_Ereignis.Size = New System.Drawing.Size(100, 22)
        Me.lbl_Ereignis.Text = "Ereignis"
        '
        't_Ereignis
        '
        Me.t_Ereignis.Location = New System.Drawing.Point(115, 10)
        Me.t_Ereignis.MaxLength = 254
        Me.t_Ereignis.Multiline = True
        Me.t_Ereignis.Name = "t_Ereignis"
        Me.t_Ereignis.Size = New System.Drawing.Size(505, 50)
        Me.t_Ereignis.TabIndex = 0
        Me.t_Ereignis.Tag = "1"
        '
        'pan_Dauer
        '
        Me.pan_Dauer.Controls.Add(Me.rb_Tagesabschnitt)
        Me.pan_Dauer.Controls.Add(Me.rb_ganztägig)
        Me.pan_Dauer.Controls.Add(Me.rb_mehrtägig)
        Me.pan_Dauer.Location = New System.Drawing.Point(115, 66)
        Me.pan_Dauer.Name = "pan_Dauer"
        Me.pan_Dauer.Size = New System.Drawing.Size(505, 26)
        '
        'rb_Tagesabschnitt
        '
        Me.rb_Tagesabschnitt.Checked = True
        Me.rb_Tagesabschnitt.Location = New System.Drawing.Point(0, 2)
        Me.rb_Tagesabschnitt.Name = "rb_Tagesabschnitt"
        Me.rb_Tagesabschnitt.Size = New System.Drawing.Size(140, 22)
        Me.rb_Tagesabschnitt.TabIndex = 1
        Me.rb_Tagesabschnitt.TabStop = True
        Me.rb_Tagesabschnitt.Text = "Tagesabschnitt"
        '
        'rb_ganztägig
        '
        Me.rb_ganztägig.Location = New System.Drawing.Point(150, 2)
        Me.rb_ganztägig.Name = "rb_ganztägig"
        Me.rb_ganztägig.Size = New System.Drawing.Size(110, 22)
        Me.rb_ganztägig.TabIndex = 2
        Me.rb_ganztägig.Text = "ganztägig"
        '
        'rb_mehrtägig
        '
        Me.rb_mehrtägig.Location = New System.Drawing.Point(270, 2)
        Me.rb_mehrtägig.Name = "rb_mehrtägig"
        Me.rb_mehrtägig.Size = New System.Drawing.Size(110, 22)
        Me.rb_mehrtägig.TabIndex = 3
        Me.rb_mehrtägig.Text = "mehrtägig"
        '
        'lbl_Datum
        '
        Me.lbl_Datum.Location = New System.Drawing.Point(10, 100)
        Me.lbl_Datum.Name = "lbl_Datum"
        Me.lbl_Datum.Size = New System.Drawing.Size(100, 22)
        Me.lbl_Datum.Text = "Datum"
        '
        'dt_StartDatum
        '
        Me.dt_StartDatum.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dt_StartDatum.Location = New System.Drawing.Point(115, 97)
        Me.dt_StartDatum.Name = "dt_StartDatum"
        Me.dt_StartDatum.Size = New System.Drawing.Size(130, 26)
        Me.dt_StartDatum.TabIndex = 4
        '
        'pan_Uhrzeit
        '
        Me.pan_Uhrzeit.Controls.Add(Me.lbl_Von)
        Me.pan_Uhrzeit.Controls.Add(Me.cb_ZeitVon)
        Me.pan_Uhrzeit.Controls.Add(Me.cb_MinuteVon)
        Me.pan_Uhrzeit.Controls.Add(Me.lbl_Bis)
        Me.pan_Uhrzeit.Controls.Add(Me.cb_ZeitBis)
        Me.pan_Uhrzeit.Controls.Add(Me.cb_MinuteBis)
        Me.pan_Uhrzeit.Location = New System.Drawing.Point(255, 95)
        Me.pan_Uhrzeit.Name = "pan_Uhrzeit"
        Me.pan_Uhrzeit.Size = New System.Drawing.Size(365, 33)
        '
        'lbl_Von
        '
        Me.lbl_Von.Location = New System.Drawing.Point(0, 5)
        Me.lbl_Von.Name = "lbl_Von"
        Me.lbl_Von.Size = New System.Drawing.Size(40, 22)
        Me.lbl_Von.Text = "von"
        '
        'cb_ZeitVon
        '
        Me.cb_ZeitVon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_ZeitVon.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cb_ZeitVon.Location = New System.Drawing.Point(42, 2)
        Me.cb_ZeitVon.Name = "cb_ZeitVon"
        Me.cb_ZeitVon.Size = New System.Drawing.Size(55, 26)
        Me.cb_ZeitVon.TabIndex = 5
        Me.cb_ZeitVon.Tag = "0"
        '
        'cb_MinuteVon
        '
        Me.cb_MinuteVon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_MinuteVon.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59"})
        Me.cb_MinuteVon.Location = New System.Drawing.Point(100, 2)
        Me.cb_MinuteVon.Name = "cb_MinuteVon"
        Me.cb_MinuteVon.Size = New System.Drawing.Size(55, 26)
        Me.cb_MinuteVon.TabIndex = 6
        Me.cb_MinuteVon.Tag = "0"
        '
        'lbl_Bis
        '
        Me.lbl_Bis.Location = New System.Drawing.Point(170, 5)
        Me.lbl_Bis.Name = "lbl_Bis"
        Me.lbl_Bis.Size = New System.Drawing.Size(40, 22)
        Me.lbl_Bis.Text = "bis"
        '
        'cb_ZeitBis
        '
        Me.cb_ZeitBis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_ZeitBis.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cb_ZeitBis.Location = New System.Drawing.Point(212, 2)
        Me.cb_ZeitBis.Name = "cb_ZeitBis"
        Me.cb_ZeitBis.Size = New System.Drawing.Size(55, 26)
        Me.cb_ZeitBis.TabIndex = 7
        Me.cb_ZeitBis.Tag = "0"
        '
        'cb_MinuteBis
        '
        Me.cb_MinuteBis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_MinuteBis.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59"})
        Me.cb_MinuteBis.Location = New System.Drawing.Point(270, 2)
        Me.cb_MinuteBis.Name = "cb_MinuteBis"
        Me.cb_MinuteBis.Size = New System.Drawing.Size(55, 26)
        Me.cb_MinuteBis.TabIndex = 8
        Me.cb_MinuteBis.Tag = "0"
        '
        'pan_Enddatum
        '
        Me.pan_Enddatum.Controls.Add(Me.lbl_EndDatum)
        Me.pan_Enddatum.Controls.Add(Me.dt_EndDatum)
        Me.pan_Enddatum.Location = New System.Drawing.Point(255, 95)
        Me.pan_Enddatum.Name = "pan_Enddatum"
        Me.pan_Enddatum.Size = New System.Drawing.Size(365, 30)
        Me.pan_Enddatum.Visible = False
        '
        'lbl_EndDatum
        '
        Me.lbl_EndDatum.Location = New System.Drawing.Point(0, 5)
        Me.lbl_EndDatum.Name = "lbl_EndDatum"
        Me.lbl_EndDatum.Size = New System.Drawing.Size(40, 22)
        Me.lbl_EndDatum.Text = "bis"
        '
        'dt_EndDatum
        '
        Me.dt_EndDatum.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dt_EndDatum.Location = New System.Drawing.Point(42, 2)
        Me.dt_EndDatum.Name = "dt_EndDatum"
        Me.dt_EndDatum.Size = New System.Drawing.Size(130, 26)
        Me.dt_EndDatum.TabIndex = 9
        '
        'ch_Loop
        '
        Me.ch_Loop.Location = New System.Drawing.Point(115, 132)
        Me.ch_Loop.Name = "ch_Loop"
        Me.ch_Loop.Size = New System.Drawing.Size(200, 22)
        Me.ch_Loop.TabIndex = 10
        Me.ch_Loop.Text = "Wiederholung"
        '
        'pan_RadioLoop
        '
        Me.pan_RadioLoop.Controls.Add(Me.rb_Dummy1)
        Me.pan_RadioLoop.Controls.Add(Me.rb_täglich)
        Me.pan_RadioLoop.Controls.Add(Me.rb_wöchentlich)
        Me.pan_RadioLoop.Controls.Add(Me.rb_monatlich)
        Me.pan_RadioLoop.Controls.Add(Me.rb_jährlich)
        Me.pan_RadioLoop.Controls.Add(Me.rb_X_Tage)
        Me.pan_RadioLoop.Controls.Add(Me.nud_X_Tage)
        Me.pan_RadioLoop.Controls.Add(Me.lbl_Tage)
        Me.pan_RadioLoop.Location = New System.Drawing.Point(115, 158)
        Me.pan_RadioLoop.Name = "pan_RadioLoop"
        Me.pan_RadioLoop.Size = New System.Drawing.Size(505, 56)
        Me.pan_RadioLoop.Visible = False
        '
        'rb_Dummy1
        '
        Me.rb_Dummy1.Location = New System.Drawing.Point(0, 0)
        Me.rb_Dummy1.Name = "rb_Dummy1"
        Me.rb_Dummy1.Size = New System.Drawing.Size(10, 10)
        Me.rb_Dummy1.TabStop = False
        Me.rb_Dummy1.Visible = False
        '
        'rb_täglich
        '
        Me.rb_täglich.Location = New System.Drawing.Point(0, 2)
        Me.rb_täglich.Name = "rb_täglich"
        Me.rb_täglich.Size = New System.Drawing.Size(100, 22)
        Me.rb_täglich.TabIndex = 11
        Me.rb_täglich.Text = "täglich"
        '
        'rb_wöchentlich
        '
        Me.rb_wöchentlich.Location = New System.Drawing.Point(105, 2)
        Me.rb_wöchentlich.Name = "rb_wöchentlich"
        Me.rb_wöchentlich.Size = New System.Drawing.Size(120, 22)
        Me.rb_wöchentlich.TabIndex = 12
        Me.rb_wöchentlich.Text = "wöchentlich"
        '
        'rb_monatlich
        '
        Me.rb_monatlich.Location = New System.Drawing.Point(230, 2)
        Me.rb_monatlich.Name = "rb_monatlich"
        Me.rb_monatlich.Size = New System.Drawing.Size(110, 22)
        Me.rb_monatlich.TabIndex = 13
        Me.rb_monatlich.Text = "monatlich"
        '
        'rb_jährlich
        '
        Me.rb_jährlich.Location = New System.Drawing.Point(345, 2)
        Me.rb_jährlich.Name = "rb_jährlich"
        Me.rb_jährlich.Size = New System.Drawing.Size(100, 22)
        Me.rb_jährlich.TabIndex = 14
        Me.rb_jährlich.Text = "jährlich"
        '
        'rb_X_Tage
        '
        Me.rb_X_Tage.Location = New System.Drawing.Point(0, 30)
        Me.rb_X_Tage.Name = "rb_X_Tage"
        Me.rb_X_Tage.Size = New System.Drawing.Size(60, 22)
        Me.rb_X_Tage.TabIndex = 15
        Me.rb_X_Tage.Text = "alle"
        '
        'nud_X_Tage
        '
        Me.nud_X_Tage.Location = New System.Drawing.Point(62, 28)
        Me.nud_X_Tage.Maximum = New Decimal(New Integer() {245, 0, 0, 0})
        Me.nud_X_Tage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_X_Tage.Name = "nud_X_Tage"
        Me.nud_X_Tage.Size = New System.Drawing.Size(60, 26)
        Me.nud_X_Tage.TabIndex = 16
        Me.nud_X_Tage.Tag = "0"
        Me.nud_X_Tage.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'lbl_Tage
        '
        Me.lbl_Tage.Location = New System.Drawing.Point(128, 31)
        Me.lbl_Tage.Name = "lbl_Tage"
        Me.lbl_Tage.Size = New System.Drawing.Size(60, 22)
        Me.lbl_Tage.Text = "Tage"
        '
        'pan_RadioEndLoop
        '
        Me.pan_RadioEndLoop.Controls.Add(Me.rb_NoEnd)
        Me.pan_RadioEndLoop.Controls.Add(Me.rb_EndeNach)
        Me.pan_RadioEndLoop.Controls.Add(Me.nud_LoopCt)
        Me.pan_RadioEndLoop.Controls.Add(Me.lbl_Termine)
        Me.pan_RadioEndLoop.Location = New System.Drawing.Point(115, 216)
        Me.pan_RadioEndLoop.Name = "pan_RadioEndLoop"
        Me.pan_RadioEndLoop.Size = New System.Drawing.Size(505, 30)
        Me.pan_RadioEndLoop.Visible = False
        '
        'rb_NoEnd
        '
        Me.rb_NoEnd.Checked = True
        Me.rb_NoEnd.Location = New System.Drawing.Point(0, 4)
        Me.rb_NoEnd.Name = "rb_NoEnd"
        Me.rb_NoEnd.Size = New System.Drawing.Size(130, 22)
        Me.rb_NoEnd.TabIndex = 17
        Me.rb_NoEnd.TabStop = True
        Me.rb_NoEnd.Text = "ohne Ende"
        '
        'rb_EndeNach
        '
        Me.rb_EndeNach.Location = New System.Drawing.Point(140, 4)
        Me.rb_EndeNach.Name = "rb_EndeNach"
        Me.rb_EndeNach.Size = New System.Drawing.Size(100, 22)
        Me.rb_EndeNach.TabIndex = 18
        Me.rb_EndeNach.Text = "Ende nach"
        '
        'nud_LoopCt
        '
        Me.nud_LoopCt.Location = New System.Drawing.Point(245, 2)
        Me.nud_LoopCt.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nud_LoopCt.Name = "nud_LoopCt"
        Me.nud_LoopCt.Size = New System.Drawing.Size(70, 26)
        Me.nud_LoopCt.TabIndex = 19
        Me.nud_LoopCt.Tag = "0"
        '
        'lbl_Termine
        '
        Me.lbl_Termine.Location = New System.Drawing.Point(320, 5)
        Me.lbl_Termine.Name = "lbl_Termine"
        Me.lbl_Termine.Size = New System.Drawing.Size(80, 22)
        Me.lbl_Termine.Text = "Terminen"
        '
        'lbl_LoopHinweise
        '
        Me.lbl_LoopHinweise.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_LoopHinweise.Location = New System.Drawing.Point(320, 132)
        Me.lbl_LoopHinweise.Name = "lbl_LoopHinweise"
        Me.lbl_LoopHinweise.Size = New System.Drawing.Size(300, 22)
        Me.lbl_LoopHinweise.Text = "Ganz- und mehrtägige Ereignisse nicht täglich"
        '
        'lbl_LoopCreate
        '
        Me.lbl_LoopCreate.Location = New System.Drawing.Point(10, 250)
        Me.lbl_LoopCreate.Name = "lbl_LoopCreate"
        Me.lbl_LoopCreate.Size = New System.Drawing.Size(250, 22)
        Me.lbl_LoopCreate.Text = "Wiederholungen werden angelegt ..."
        Me.lbl_LoopCreate.Visible = False
        '
        'pb_LoopCreate
        '
        Me.pb_LoopCreate.Location = New System.Drawing.Point(265, 252)
        Me.pb_LoopCreate.Name = "pb_LoopCreate"
        Me.pb_LoopCreate.Size = New System.Drawing.Size(355, 18)
        Me.pb_LoopCreate.Visible = False
        '
        'pan_Anzeige
        '
        Me.pan_Anzeige.Controls.Add(Me.lbl_Beteiligte)
        Me.pan_Anzeige.Controls.Add(Me.dgv_Beteiligte)
        Me.pan_Anzeige.Controls.Add(Me.lbl_Ort)
        Me.pan_Anzeige.Controls.Add(Me.t_EreignisOrt)
        Me.pan_Anzeige.Controls.Add(Me.lbl_Kapitel)
        Me.pan_Anzeige.Controls.Add(Me.dgv_Kapitel)
        Me.pan_Anzeige.Location = New System.Drawing.Point(10, 276)
        Me.pan_Anzeige.Name = "pan_Anzeige"
        Me.pan_Anzeige.Size = New System.Drawing.Size(610, 230)
        '
        'lbl_Beteiligte
        '
        Me.lbl_Beteiligte.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Beteiligte.Name = "lbl_Beteiligte"
        Me.lbl_Beteiligte.Size = New System.Drawing.Size(240, 22)
        Me.lbl_Beteiligte.Text = "Beteiligte Charaktere"
        '
        'dgv_Beteiligte
        '
        Me.dgv_Beteiligte.AllowUserToAddRows = False
        Me.dgv_Beteiligte.AllowUserToDeleteRows = False
        Me.dgv_Beteiligte.AllowUserToResizeRows = False
        Me.dgv_Beteiligte.ColumnHeadersVisible = False
        Me.dgv_Beteiligte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_Beteiligte_ID, Me.col_Beteiligte_Name})
        Me.dgv_Beteiligte.Location = New System.Drawing.Point(0, 24)
        Me.dgv_Beteiligte.Name = "dgv_Beteiligte"
        Me.dgv_Beteiligte.ReadOnly = True
        Me.dgv_Beteiligte.RowHeadersVisible = False
        Me.dgv_Beteiligte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Beteiligte.Size = New System.Drawing.Size(240, 205)
        Me.dgv_Beteiligte.TabIndex = 20
        '
        'col_Beteiligte_ID
        '
        Me.col_Beteiligte_ID.HeaderText = "ID"
        Me.col_Beteiligte_ID.Name = "col_Beteiligte_ID"
        Me.col_Beteiligte_ID.Visible = False
        '
        'col_Beteiligte_Name
        '
        Me.col_Beteiligte_Name.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.col_Beteiligte_Name.HeaderText = "Name"
        Me.col_Beteiligte_Name.Name = "col_Beteiligte_Name"
        '
        'lbl_Ort
        '
        Me.lbl_Ort.Location = New System.Drawing.Point(250, 0)
        Me.lbl_Ort.Name = "lbl_Ort"
        Me.lbl_Ort.Size = New System.Drawing.Size(100, 22)
        Me.lbl_Ort.Text = "Ort"
        '
        't_EreignisOrt
        '
        Me.t_EreignisOrt.Location = New System.Drawing.Point(250, 24)
        Me.t_EreignisOrt.Name = "t_EreignisOrt"
        Me.t_EreignisOrt.ReadOnly = True
        Me.t_EreignisOrt.Size = New System.Drawing.Size(360, 26)
        Me.t_EreignisOrt.TabStop = False
        Me.t_EreignisOrt.Tag = "2"
        '
        'lbl_Kapitel
        '
        Me.lbl_Kapitel.Location = New System.Drawing.Point(250, 56)
        Me.lbl_Kapitel.Name = "lbl_Kapitel"
        Me.lbl_Kapitel.Size = New System.Drawing.Size(100, 22)
        Me.lbl_Kapitel.Text = "Kapitel"
        '
        'dgv_Kapitel
        '
        Me.dgv_Kapitel.AllowUserToAddRows = False
        Me.dgv_Kapitel.AllowUserToDeleteRows = False
        Me.dgv_Kapitel.AllowUserToResizeRows = False
        Me.dgv_Kapitel.ColumnHeadersVisible = False
        Me.dgv_Kapitel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_Kapitel_ID, Me.col_Kapitel_Nr, Me.col_Kapitel_Titel})
        Me.dgv_Kapitel.Location = New System.Drawing.Point(250, 80)
        Me.dgv_Kapitel.Name = "dgv_Kapitel"
        Me.dgv_Kapitel.ReadOnly = True
        Me.dgv_Kapitel.RowHeadersVisible = False
        Me.dgv_Kapitel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Kapitel.Size = New System.Drawing.Size(360, 149)
        Me.dgv_Kapitel.TabIndex = 21
        '
        'col_Kapitel_ID
        '
        Me.col_Kapitel_ID.HeaderText = "ID"
        Me.col_Kapitel_ID.Name = "col_Kapitel_ID"
        Me.col_Kapitel_ID.Visible = False
        '
        'col_Kapitel_Nr
        '
        Me.col_Kapitel_Nr.HeaderText = "Nr"
        Me.col_Kapitel_Nr.Name = "col_Kapitel_Nr"
        Me.col_Kapitel_Nr.Width = 50
        '
        'col_Kapitel_Titel
        '
        Me.col_Kapitel_Titel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.col_Kapitel_Titel.HeaderText = "Titel"
        Me.col_Kapitel_Titel.Name = "col_Kapitel_Titel"
        '
        'pan_Auswahl
        '
        Me.pan_Auswahl.Controls.Add(Me.lbl_AuswahlCharaktere)
        Me.pan_Auswahl.Controls.Add(Me.dgv_Charaktere)
        Me.pan_Auswahl.Controls.Add(Me.lbl_AuswahlOrte)
        Me.pan_Auswahl.Controls.Add(Me.dgv_Orte)
        Me.pan_Auswahl.Controls.Add(Me.lbl_AuswahlKapitel)
        Me.pan_Auswahl.Controls.Add(Me.dgv_Kapitelliste)
        Me.pan_Auswahl.Location = New System.Drawing.Point(10, 276)
        Me.pan_Auswahl.Name = "pan_Auswahl"
        Me.pan_Auswahl.Size = New System.Drawing.Size(610, 230)
        Me.pan_Auswahl.Visible = False
        '
        'lbl_AuswahlCharaktere
        '
        Me.lbl_AuswahlCharaktere.Location = New System.Drawing.Point(0, 0)
        Me.lbl_AuswahlCharaktere.Name = "lbl_AuswahlCharaktere"
        Me.lbl_AuswahlCharaktere.Size = New System.Drawing.Size(190, 22)
        Me.lbl_AuswahlCharaktere.Text = "Charaktere"
        '
        'dgv_Charaktere
        '
        Me.dgv_Charaktere.AllowUserToAddRows = False
        Me.dgv_Charaktere.AllowUserToDeleteRows = False
        Me.dgv_Charaktere.AllowUserToResizeRows = False
        Me.dgv_Charaktere.ColumnHeadersVisible = False
        Me.dgv_Charaktere.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_Charaktere_ID, Me.col_Charaktere_Name})
        Me.dgv_Charaktere.Location = New System.Drawing.Point(0, 24)
        Me.dgv_Charaktere.Name = "dgv_Charaktere"
        Me.dgv_Charaktere.ReadOnly = True
        Me.dgv_Charaktere.RowHeadersVisible = False
        Me.dgv_Charaktere.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Charaktere.Size = New System.Drawing.Size(190, 205)
        Me.dgv_Charaktere.TabIndex = 22
        '
        'col_Charaktere_ID
        '
        Me.col_Charaktere_ID.HeaderText = "ID"
        Me.col_Charaktere_ID.Name = "col_Charaktere_ID"
        Me.col_Charaktere_ID.Visible = False
        '
        'col_Charaktere_Name
        '
        Me.col_Charaktere_Name.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.col_Charaktere_Name.HeaderText = "Name"
        Me.col_Charaktere_Name.Name = "col_Charaktere_Name"
        '
        'lbl_AuswahlOrte
        '
        Me.lbl_AuswahlOrte.Location = New System.Drawing.Point(200, 0)
        Me.lbl_AuswahlOrte.Name = "lbl_AuswahlOrte"
        Me.lbl_AuswahlOrte.Size = New System.Drawing.Size(170, 22)
        Me.lbl_AuswahlOrte.Text = "Ort"
        '
        'dgv_Orte
        '
        Me.dgv_Orte.AllowUserToAddRows = False
        Me.dgv_Orte.AllowUserToDeleteRows = False
        Me.dgv_Orte.AllowUserToResizeRows = False
        Me.dgv_Orte.ColumnHeadersVisible = False
        Me.dgv_Orte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_Orte_ID, Me.col_Orte_Bezeichnung})
        Me.dgv_Orte.Location = New System.Drawing.Point(200, 24)
        Me.dgv_Orte.MultiSelect = False
        Me.dgv_Orte.Name = "dgv_Orte"
        Me.dgv_Orte.ReadOnly = True
        Me.dgv_Orte.RowHeadersVisible = False
        Me.dgv_Orte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Orte.Size = New System.Drawing.Size(170, 205)
        Me.dgv_Orte.TabIndex = 23
        '
        'col_Orte_ID
        '
        Me.col_Orte_ID.HeaderText = "ID"
        Me.col_Orte_ID.Name = "col_Orte_ID"
        Me.col_Orte_ID.Visible = False
        '
        'col_Orte_Bezeichnung
        '
        Me.col_Orte_Bezeichnung.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.col_Orte_Bezeichnung.HeaderText = "Bezeichnung"
        Me.col_Orte_Bezeichnung.Name = "col_Orte_Bezeichnung"
        '
        'lbl_AuswahlKapitel
        '
        Me.lbl_AuswahlKapitel.Location = New System.Drawing.Point(380, 0)
        Me.lbl_AuswahlKapitel.Name = "lbl_AuswahlKapitel"
        Me.lbl_AuswahlKapitel.Size = New System.Drawing.Size(230, 22)
        Me.lbl_AuswahlKapitel.Text = "Kapitel"
        '
        'dgv_Kapitelliste
        '
        Me.dgv_Kapitelliste.AllowUserToAddRows = False
        Me.dgv_Kapitelliste.AllowUserToDeleteRows = False
        Me.dgv_Kapitelliste.AllowUserToResizeRows = False
        Me.dgv_Kapitelliste.ColumnHeadersVisible = False
        Me.dgv_Kapitelliste.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_Kapitelliste_ID, Me.col_Kapitelliste_Nr, Me.col_Kapitelliste_Titel})
        Me.dgv_Kapitelliste.Location = New System.Drawing.Point(380, 24)
        Me.dgv_Kapitelliste.Name = "dgv_Kapitelliste"
        Me.dgv_Kapitelliste.ReadOnly = True
        Me.dgv_Kapitelliste.RowHeadersVisible = False
        Me.dgv_Kapitelliste.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Kapitelliste.Size = New System.Drawing.Size(230, 205)
        Me.dgv_Kapitelliste.TabIndex = 24
        '
        'col_Kapitelliste_ID
        '
        Me.col_Kapitelliste_ID.HeaderText = "ID"
        Me.col_Kapitelliste_ID.Name = "col_Kapitelliste_ID"
        Me.col_Kapitelliste_ID.Visible = False
        '
        'col_Kapitelliste_Nr
        '
        Me.col_Kapitelliste_Nr.HeaderText = "Nr"
        Me.col_Kapitelliste_Nr.Name = "col_Kapitelliste_Nr"
        Me.col_Kapitelliste_Nr.Width = 40
        '
        'col_Kapitelliste_Titel
        '
        Me.col_Kapitelliste_Titel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.col_Kapitelliste_Titel.HeaderText = "Titel"
        Me.col_Kapitelliste_Titel.Name = "col_Kapitelliste_Titel"
        '
        't_ER_ID
        '
        Me.t_ER_ID.Location = New System.Drawing.Point(10, 520)
        Me.t_ER_ID.Name = "t_ER_ID"
        Me.t_ER_ID.ReadOnly = True
        Me.t_ER_ID.Size = New System.Drawing.Size(50, 26)
        Me.t_ER_ID.TabStop = False
        Me.t_ER_ID.Tag = "2"
        Me.t_ER_ID.Text = "0"
        Me.t_ER_ID.Visible = False
        '
        't_ERLoop_ID
        '
        Me.t_ERLoop_ID.Location = New System.Drawing.Point(65, 520)
        Me.t_ERLoop_ID.Name = "t_ERLoop_ID"
        Me.t_ERLoop_ID.ReadOnly = True
        Me.t_ERLoop_ID.Size = New System.Drawing.Size(50, 26)
        Me.t_ERLoop_ID.TabStop = False
        Me.t_ERLoop_ID.Tag = "2"
        Me.t_ERLoop_ID.Text = "0"
        Me.t_ERLoop_ID.Visible = False
        '
        't_CAL_ID
        '
        Me.t_CAL_ID.Location = New System.Drawing.Point(120, 520)
        Me.t_CAL_ID.Name = "t_CAL_ID"
        Me.t_CAL_ID.ReadOnly = True
        Me.t_CAL_ID.Size = New System.Drawing.Size(50, 26)
        Me.t_CAL_ID.TabStop = False
        Me.t_CAL_ID.Tag = "2"
        Me.t_CAL_ID.Text = "0"
        Me.t_CAL_ID.Visible = False
        '
        't_Ort_ID
        '
        Me.t_Ort_ID.Location = New System.Drawing.Point(175, 520)
        Me.t_Ort_ID.Name = "t_Ort_ID"
        Me.t_Ort_ID.ReadOnly = True
        Me.t_Ort_ID.Size = New System.Drawing.Size(50, 26)
        Me.t_Ort_ID.TabStop = False
        Me.t_Ort_ID.Tag = "2"
        Me.t_Ort_ID.Text = "0"
        Me.t_Ort_ID.Visible = False
        '
        'btn_Select
        '
        Me.btn_Select.Location = New System.Drawing.Point(240, 516)
        Me.btn_Select.Name = "btn_Select"
        Me.btn_Select.Size = New System.Drawing.Size(160, 33)
        Me.btn_Select.TabIndex = 25
        Me.btn_Select.Tag = "0"
        Me.btn_Select.Text = "Auswahl ändern"
        '
        'btn_Delete_Ereignis
        '
        Me.btn_Delete_Ereignis.Location = New System.Drawing.Point(405, 516)
        Me.btn_Delete_Ereignis.Name = "btn_Delete_Ereignis"
        Me.btn_Delete_Ereignis.Size = New System.Drawing.Size(100, 33)
        Me.btn_Delete_Ereignis.TabIndex = 26
        Me.btn_Delete_Ereignis.Tag = "0"
        Me.btn_Delete_Ereignis.Text = "Löschen"
        '
        'btn_Save_Ereignis
        '
        Me.btn_Save_Ereignis.Location = New System.Drawing.Point(510, 516)
        Me.btn_Save_Ereignis.Name = "btn_Save_Ereignis"
        Me.btn_Save_Ereignis.Size = New System.Drawing.Size(110, 33)
        Me.btn_Save_Ereignis.TabIndex = 27
        Me.btn_Save_Ereignis.Tag = "0"
        Me.btn_Save_Ereignis.Text = "OK"
        '
        'Form_Ereignis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(632, 558)
        Me.Controls.Add(Me.lbl_Ereignis)
        Me.Controls.Add(Me.t_Ereignis)
        Me.Controls.Add(Me.pan_Dauer)
        Me.Controls.Add(Me.lbl_Datum)
        Me.Controls.Add(Me.dt_StartDatum)
        Me.Controls.Add(Me.pan_Uhrzeit)
        Me.Controls.Add(Me.pan_Enddatum)
        Me.Controls.Add(Me.ch_Loop)
        Me.Controls.Add(Me.lbl_LoopHinweise)
        Me.Controls.Add(Me.pan_RadioLoop)
        Me.Controls.Add(Me.pan_RadioEndLoop)
        Me.Controls.Add(Me.lbl_LoopCreate)
        Me.Controls.Add(Me.pb_LoopCreate)
        Me.Controls.Add(Me.pan_Anzeige)
        Me.Controls.Add(Me.pan_Auswahl)
        Me.Controls.Add(Me.t_ER_ID)
        Me.Controls.Add(Me.t_ERLoop_ID)
        Me.Controls.Add(Me.t_CAL_ID)
        Me.Controls.Add(Me.t_Ort_ID)
        Me.Controls.Add(Me.btn_Select)
        Me.Controls.Add(Me.btn_Delete_Ereignis)
        Me.Controls.Add(Me.btn_Save_Ereignis)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Ereignis"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ereignis"
        Me.pan_Dauer.ResumeLayout(False)
        Me.pan_Uhrzeit.ResumeLayout(False)
        Me.pan_Enddatum.ResumeLayout(False)
        Me.pan_RadioLoop.ResumeLayout(False)
        CType(Me.nud_X_Tage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_RadioEndLoop.ResumeLayout(False)
        CType(Me.nud_LoopCt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Anzeige.ResumeLayout(False)
        Me.pan_Anzeige.PerformLayout()
        CType(Me.dgv_Beteiligte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_Kapitel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Auswahl.ResumeLayout(False)
        CType(Me.dgv_Charaktere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_Orte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_Kapitelliste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_Ereignis As Label
    Friend WithEvents t_Ereignis As TextBox
    Friend WithEvents pan_Dauer As Panel
    Friend WithEvents rb_Tagesabschnitt As RadioButton
    Friend WithEvents rb_ganztägig As RadioButton
    Friend WithEvents rb_mehrtägig As RadioButton
    Friend WithEvents lbl_Datum As Label
    Friend WithEvents dt_StartDatum As DateTimePicker
    Friend WithEvents pan_Uhrzeit As Panel
    Friend WithEvents lbl_Von As Label
    Friend WithEvents cb_ZeitVon As ComboBox
    Friend WithEvents cb_MinuteVon As ComboBox
    Friend WithEvents lbl_Bis As Label
    Friend WithEvents cb_ZeitBis As ComboBox
    Friend WithEvents cb_MinuteBis As ComboBox
    Friend WithEvents pan_Enddatum As Panel
    Friend WithEvents lbl_EndDatum As Label
    Friend WithEvents dt_EndDatum As DateTimePicker
    Friend WithEvents ch_Loop As CheckBox
    Friend WithEvents pan_RadioLoop As Panel
    Friend WithEvents rb_Dummy1 As RadioButton
    Friend WithEvents rb_täglich As RadioButton
    Friend WithEvents rb_wöchentlich As RadioButton
    Friend WithEvents rb_monatlich As RadioButton
    Friend WithEvents rb_jährlich As RadioButton
    Friend WithEvents rb_X_Tage As RadioButton
    Friend WithEvents nud_X_Tage As NumericUpDown
    Friend WithEvents lbl_Tage As Label
    Friend WithEvents pan_RadioEndLoop As Panel
    Friend WithEvents rb_NoEnd As RadioButton
    Friend WithEvents rb_EndeNach As RadioButton
    Friend WithEvents nud_LoopCt As NumericUpDown
    Friend WithEvents lbl_Termine As Label
    Friend WithEvents lbl_LoopHinweise As Label
    Friend WithEvents lbl_LoopCreate As Label
    Friend WithEvents pb_LoopCreate As ProgressBar
    Friend WithEvents pan_Anzeige As Panel
    Friend WithEvents lbl_Beteiligte As Label
    Friend WithEvents dgv_Beteiligte As DataGridView
    Friend WithEvents col_Beteiligte_ID As DataGridViewTextBoxColumn
    Friend WithEvents col_Beteiligte_Name As DataGridViewTextBoxColumn
    Friend WithEvents lbl_Ort As Label
    Friend WithEvents t_EreignisOrt As TextBox
    Friend WithEvents lbl_Kapitel As Label
    Friend WithEvents dgv_Kapitel As DataGridView
    Friend WithEvents col_Kapitel_ID As DataGridViewTextBoxColumn
    Friend WithEvents col_Kapitel_Nr As DataGridViewTextBoxColumn
    Friend WithEvents col_Kapitel_Titel As DataGridViewTextBoxColumn
    Friend WithEvents pan_Auswahl As Panel
    Friend WithEvents lbl_AuswahlCharaktere As Label
    Friend WithEvents dgv_Charaktere As DataGridView
    Friend WithEvents col_Charaktere_ID As DataGridViewTextBoxColumn
    Friend WithEvents col_Charaktere_Name As DataGridViewTextBoxColumn
    Friend WithEvents lbl_AuswahlOrte As Label
    Friend WithEvents dgv_Orte As DataGridView
    Friend WithEvents col_Orte_ID As DataGridViewTextBoxColumn
    Friend WithEvents col_Orte_Bezeichnung As DataGridViewTextBoxColumn
    Friend WithEvents lbl_AuswahlKapitel As Label
    Friend WithEvents dgv_Kapitelliste As DataGridView
    Friend WithEvents col_Kapitelliste_ID As DataGridViewTextBoxColumn
    Friend WithEvents col_Kapitelliste_Nr As DataGridViewTextBoxColumn
    Friend WithEvents col_Kapitelliste_Titel As DataGridViewTextBoxColumn
    Friend WithEvents t_ER_ID As TextBox
    Friend WithEvents t_ERLoop_ID As TextBox
    Friend WithEvents t_CAL_ID As TextBox
    Friend WithEvents t_Ort_ID As TextBox
    Friend WithEvents btn_Select As Button
    Friend WithEvents btn_Delete_Ereignis As Button
    Friend WithEvents btn_Save_Ereignis As Button
End Class
