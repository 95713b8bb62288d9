Partial Class Form_Gsm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Me.TabPage0 = New System.Windows.Forms.TabPage()
        Me.TabPage0.Name = "TabPage0"
        Me.TabPage0.TabIndex = 0
        Me.TabPage0.Text = "Utenti"
        Me.TabPage0.AutoScroll = True
        Me.GroupBox_profili_database = New System.Windows.Forms.GroupBox()
        Me.GroupBox_profili_database.Location = New Point(965, 18)
        Me.GroupBox_profili_database.Name = "GroupBox_profili_database"
        Me.GroupBox_profili_database.Size = New Size(314, 345)
        Me.GroupBox_profili_database.TabIndex = 0
        Me.GroupBox_profili_database.Text = "Profili orari"
        Me.Button_indietro_prof = New System.Windows.Forms.Button()
        Me.Button_indietro_prof.Location = New Point(6, 18)
        Me.Button_indietro_prof.Name = "Button_indietro_prof"
        Me.Button_indietro_prof.Size = New Size(144, 25)
        Me.Button_indietro_prof.TabIndex = 0
        Me.Button_indietro_prof.Text = "<< Indietro"
        Me.Button_avanti_prof = New System.Windows.Forms.Button()
        Me.Button_avanti_prof.Location = New Point(156, 18)
        Me.Button_avanti_prof.Name = "Button_avanti_prof"
        Me.Button_avanti_prof.Size = New Size(131, 25)
        Me.Button_avanti_prof.TabIndex = 1
        Me.Button_avanti_prof.Text = "Avanti >>"
        Me.Etichetta_profilo_accessi = New System.Windows.Forms.TextBox()
        Me.Etichetta_profilo_accessi.Location = New Point(6, 49)
        Me.Etichetta_profilo_accessi.Name = "Etichetta_profilo_accessi"
        Me.Etichetta_profilo_accessi.Size = New Size(160, 20)
        Me.Etichetta_profilo_accessi.TabIndex = 2
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label10.Location = New Point(82, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New Size(52, 20)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Entrata"
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label33.Location = New Point(140, 75)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New Size(52, 20)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "Pausa"
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label34.Location = New Point(198, 75)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New Size(52, 20)
        Me.Label34.TabIndex = 5
        Me.Label34.Text = "Rientro"
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label35.Location = New Point(256, 75)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New Size(52, 20)
        Me.Label35.TabIndex = 6
        Me.Label35.Text = "Uscita"
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label25.Location = New Point(6, 101)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New Size(52, 20)
        Me.Label25.TabIndex = 7
        Me.Label25.Text = "Lun"
        Me.Lunedi_accessi_entrata = New System.Windows.Forms.MaskedTextBox()
        Me.Lunedi_accessi_entrata.Location = New Point(64, 101)
        Me.Lunedi_accessi_entrata.Name = "Lunedi_accessi_entrata"
        Me.Lunedi_accessi_entrata.Size = New Size(50, 20)
        Me.Lunedi_accessi_entrata.TabIndex = 8
        Me.Lunedi_accessi_pausa = New System.Windows.Forms.MaskedTextBox()
        Me.Lunedi_accessi_pausa.Location = New Point(120, 101)
        Me.Lunedi_accessi_pausa.Name = "Lunedi_accessi_pausa"
        Me.Lunedi_accessi_pausa.Size = New Size(50, 20)
        Me.Lunedi_accessi_pausa.TabIndex = 9
        Me.Lunedi_accessi_rientro = New System.Windows.Forms.MaskedTextBox()
        Me.Lunedi_accessi_rientro.Location = New Point(176, 101)
        Me.Lunedi_accessi_rientro.Name = "Lunedi_accessi_rientro"
        Me.Lunedi_accessi_rientro.Size = New Size(50, 20)
        Me.Lunedi_accessi_rientro.TabIndex = 10
        Me.Lunedi_accessi_uscita = New System.Windows.Forms.MaskedTextBox()
        Me.Lunedi_accessi_uscita.Location = New Point(232, 101)
        Me.Lunedi_accessi_uscita.Name = "Lunedi_accessi_uscita"
        Me.Lunedi_accessi_uscita.Size = New Size(50, 20)
        Me.Lunedi_accessi_uscita.TabIndex = 11
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label26.Location = New Point(6, 127)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New Size(52, 20)
        Me.Label26.TabIndex = 12
        Me.Label26.Text = "Mar"
        Me.Martedi_accessi_entrata = New System.Windows.Forms.MaskedTextBox()
        Me.Martedi_accessi_entrata.Location = New Point(64, 127)
        Me.Martedi_accessi_entrata.Name = "Martedi_accessi_entrata"
        Me.Martedi_accessi_entrata.Size = New Size(50, 20)
        Me.Martedi_accessi_entrata.TabIndex = 13
        Me.Martedi_accessi_pausa = New System.Windows.Forms.MaskedTextBox()
        Me.Martedi_accessi_pausa.Location = New Point(120, 127)
        Me.Martedi_accessi_pausa.Name = "Martedi_accessi_pausa"
        Me.Martedi_accessi_pausa.Size = New Size(50, 20)
        Me.Martedi_accessi_pausa.TabIndex = 14
        Me.Martedi_accessi_rientro = New System.Windows.Forms.MaskedTextBox()
        Me.Martedi_accessi_rientro.Location = New Point(176, 127)
        Me.Martedi_accessi_rientro.Name = "Martedi_accessi_rientro"
        Me.Martedi_accessi_rientro.Size = New Size(50, 20)
        Me.Martedi_accessi_rientro.TabIndex = 15
        Me.Martedi_accessi_uscita = New System.Windows.Forms.MaskedTextBox()
        Me.Martedi_accessi_uscita.Location = New Point(232, 127)
        Me.Martedi_accessi_uscita.Name = "Martedi_accessi_uscita"
        Me.Martedi_accessi_uscita.Size = New Size(50, 20)
        Me.Martedi_accessi_uscita.TabIndex = 16
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label27.Location = New Point(6, 153)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New Size(52, 20)
        Me.Label27.TabIndex = 17
        Me.Label27.Text = "Mer"
        Me.Mercoledi_accessi_entrata = New System.Windows.Forms.MaskedTextBox()
        Me.Mercoledi_accessi_entrata.Location = New Point(64, 153)
        Me.Mercoledi_accessi_entrata.Name = "Mercoledi_accessi_entrata"
        Me.Mercoledi_accessi_entrata.Size = New Size(50, 20)
        Me.Mercoledi_accessi_entrata.TabIndex = 18
        Me.Mercoledi_accessi_pausa = New System.Windows.Forms.MaskedTextBox()
        Me.Mercoledi_accessi_pausa.Location = New Point(120, 153)
        Me.Mercoledi_accessi_pausa.Name = "Mercoledi_accessi_pausa"
        Me.Mercoledi_accessi_pausa.Size = New Size(50, 20)
        Me.Mercoledi_accessi_pausa.TabIndex = 19
        Me.Mercoledi_accessi_rientro = New System.Windows.Forms.MaskedTextBox()
        Me.Mercoledi_accessi_rientro.Location = New Point(176, 153)
        Me.Mercoledi_accessi_rientro.Name = "Mercoledi_accessi_rientro"
        Me.Mercoledi_accessi_rientro.Size = New Size(50, 20)
        Me.Mercoledi_accessi_rientro.TabIndex = 20
        Me.Mercoledi_accessi_uscita = New System.Windows.Forms.MaskedTextBox()
        Me.Mercoledi_accessi_uscita.Location = New Point(232, 153)
        Me.Mercoledi_accessi_uscita.Name = "Mercoledi_accessi_uscita"
        Me.Mercoledi_accessi_uscita.Size = New Size(50, 20)
        Me.Mercoledi_accessi_uscita.TabIndex = 21
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label28.Location = New Point(6, 179)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New Size(52, 20)
        Me.Label28.TabIndex = 22
        Me.Label28.Text = "Gio"
        Me.Giovedi_accessi_entrata = New System.Windows.Forms.MaskedTextBox()
        Me.Giovedi_accessi_entrata.Location = New Point(64, 179)
        Me.Giovedi_accessi_entrata.Name = "Giovedi_accessi_entrata"
        Me.Giovedi_accessi_entrata.Size = New Size(50, 20)
        Me.Giovedi_accessi_entrata.TabIndex = 23
        Me.Giovedi_accessi_pausa = New System.Windows.Forms.MaskedTextBox()
        Me.Giovedi_accessi_pausa.Location = New Point(120, 179)
        Me.Giovedi_accessi_pausa.Name = "Giovedi_accessi_pausa"
        Me.Giovedi_accessi_pausa.Size = New Size(50, 20)
        Me.Giovedi_accessi_pausa.TabIndex = 24
        Me.Giovedi_accessi_rientro = New System.Windows.Forms.MaskedTextBox()
        Me.Giovedi_accessi_rientro.Location = New Point(176, 179)
        Me.Giovedi_accessi_rientro.Name = "Giovedi_accessi_rientro"
        Me.Giovedi_accessi_rientro.Size = New Size(50, 20)
        Me.Giovedi_accessi_rientro.TabIndex = 25
        Me.Giovedi_accessi_uscita = New System.Windows.Forms.MaskedTextBox()
        Me.Giovedi_accessi_uscita.Location = New Point(232, 179)
        Me.Giovedi_accessi_uscita.Name = "Giovedi_accessi_uscita"
        Me.Giovedi_accessi_uscita.Size = New Size(50, 20)
        Me.Giovedi_accessi_uscita.TabIndex = 26
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label29.Location = New Point(6, 205)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New Size(52, 20)
        Me.Label29.TabIndex = 27
        Me.Label29.Text = "Ven"
        Me.Venerdi_accessi_entrata = New System.Windows.Forms.MaskedTextBox()
        Me.Venerdi_accessi_entrata.Location = New Point(64, 205)
        Me.Venerdi_accessi_entrata.Name = "Venerdi_accessi_entrata"
        Me.Venerdi_accessi_entrata.Size = New Size(50, 20)
        Me.Venerdi_accessi_entrata.TabIndex = 28
        Me.Venerdi_accessi_pausa = New System.Windows.Forms.MaskedTextBox()
        Me.Venerdi_accessi_pausa.Location = New Point(120, 205)
        Me.Venerdi_accessi_pausa.Name = "Venerdi_accessi_pausa"
        Me.Venerdi_accessi_pausa.Size = New Size(50, 20)
        Me.Venerdi_accessi_pausa.TabIndex = 29
        Me.Venerdi_accessi_rientro = New System.Windows.Forms.MaskedTextBox()
        Me.Venerdi_accessi_rientro.Location = New Point(176, 205)
        Me.Venerdi_accessi_rientro.Name = "Venerdi_accessi_rientro"
        Me.Venerdi_accessi_rientro.Size = New Size(50, 20)
        Me.Venerdi_accessi_rientro.TabIndex = 30
        Me.Venerdi_accessi_uscita = New System.Windows.Forms.MaskedTextBox()
        Me.Venerdi_accessi_uscita.Location = New Point(232, 205)
        Me.Venerdi_accessi_uscita.Name = "Venerdi_accessi_uscita"
        Me.Venerdi_accessi_uscita.Size = New Size(50, 20)
        Me.Venerdi_accessi_uscita.TabIndex = 31
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label30.Location = New Point(6, 231)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New Size(52, 20)
        Me.Label30.TabIndex = 32
        Me.Label30.Text = "Sab"
        Me.Sabato_accessi_entrata = New System.Windows.Forms.MaskedTextBox()
        Me.Sabato_accessi_entrata.Location = New Point(64, 231)
        Me.Sabato_accessi_entrata.Name = "Sabato_accessi_entrata"
        Me.Sabato_accessi_entrata.Size = New Size(50, 20)
        Me.Sabato_accessi_entrata.TabIndex = 33
        Me.Sabato_accessi_pausa = New System.Windows.Forms.MaskedTextBox()
        Me.Sabato_accessi_pausa.Location = New Point(120, 231)
        Me.Sabato_accessi_pausa.Name = "Sabato_accessi_pausa"
        Me.Sabato_accessi_pausa.Size = New Size(50, 20)
        Me.Sabato_accessi_pausa.TabIndex = 34
        Me.Sabato_accessi_rientro = New System.Windows.Forms.MaskedTextBox()
        Me.Sabato_accessi_rientro.Location = New Point(176, 231)
        Me.Sabato_accessi_rientro.Name = "Sabato_accessi_rientro"
        Me.Sabato_accessi_rientro.Size = New Size(50, 20)
        Me.Sabato_accessi_rientro.TabIndex = 35
        Me.Sabato_accessi_uscita = New System.Windows.Forms.MaskedTextBox()
        Me.Sabato_accessi_uscita.Location = New Point(232, 231)
        Me.Sabato_accessi_uscita.Name = "Sabato_accessi_uscita"
        Me.Sabato_accessi_uscita.Size = New Size(50, 20)
        Me.Sabato_accessi_uscita.TabIndex = 36
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label31.Location = New Point(6, 257)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New Size(52, 20)
        Me.Label31.TabIndex = 37
        Me.Label31.Text = "Dom"
        Me.Domenica_accessi_entrata = New System.Windows.Forms.MaskedTextBox()
        Me.Domenica_accessi_entrata.Location = New Point(64, 257)
        Me.Domenica_accessi_entrata.Name = "Domenica_accessi_entrata"
        Me.Domenica_accessi_entrata.Size = New Size(50, 20)
        Me.Domenica_accessi_entrata.TabIndex = 38
        Me.Domenica_accessi_pausa = New System.Windows.Forms.MaskedTextBox()
        Me.Domenica_accessi_pausa.Location = New Point(120, 257)
        Me.Domenica_accessi_pausa.Name = "Domenica_accessi_pausa"
        Me.Domenica_accessi_pausa.Size = New Size(50, 20)
        Me.Domenica_accessi_pausa.TabIndex = 39
        Me.Domenica_accessi_rientro = New System.Windows.Forms.MaskedTextBox()
        Me.Domenica_accessi_rientro.Location = New Point(176, 257)
        Me.Domenica_accessi_rientro.Name = "Domenica_accessi_rientro"
        Me.Domenica_accessi_rientro.Size = New Size(50, 20)
        Me.Domenica_accessi_rientro.TabIndex = 40
        Me.Domenica_accessi_uscita = New System.Windows.Forms.MaskedTextBox()
        Me.Domenica_accessi_uscita.Location = New Point(232, 257)
        Me.Domenica_accessi_uscita.Name = "Domenica_accessi_uscita"
        Me.Domenica_accessi_uscita.Size = New Size(50, 20)
        Me.Domenica_accessi_uscita.TabIndex = 41
        Me.Tasto_modifica_accessi = New System.Windows.Forms.Button()
        Me.Tasto_modifica_accessi.Location = New Point(6, 283)
        Me.Tasto_modifica_accessi.Name = "Tasto_modifica_accessi"
        Me.Tasto_modifica_accessi.Size = New Size(157, 25)
        Me.Tasto_modifica_accessi.TabIndex = 42
        Me.Tasto_modifica_accessi.Text = "Modifica"
        Me.Tasto_salva_accessi = New System.Windows.Forms.Button()
        Me.Tasto_salva_accessi.Location = New Point(169, 283)
        Me.Tasto_salva_accessi.Name = "Tasto_salva_accessi"
        Me.Tasto_salva_accessi.Size = New Size(138, 25)
        Me.Tasto_salva_accessi.TabIndex = 43
        Me.Tasto_salva_accessi.Text = "Salva"
        Me.Leggi_Profilo_Orario = New System.Windows.Forms.Button()
        Me.Leggi_Profilo_Orario.Location = New Point(6, 314)
        Me.Leggi_Profilo_Orario.Name = "Leggi_Profilo_Orario"
        Me.Leggi_Profilo_Orario.Size = New Size(144, 25)
        Me.Leggi_Profilo_Orario.TabIndex = 44
        Me.Leggi_Profilo_Orario.Text = "Leggi profili"
        Me.GroupBox_profili_database.Controls.Add(Me.Button_indietro_prof)
        Me.GroupBox_profili_database.Controls.Add(Me.Button_avanti_prof)
        Me.GroupBox_profili_database.Controls.Add(Me.Etichetta_profilo_accessi)
        Me.GroupBox_profili_database.Controls.Add(Me.Label10)
        Me.GroupBox_profili_database.Controls.Add(Me.Label33)
        Me.GroupBox_profili_database.Controls.Add(Me.Label34)
        Me.GroupBox_profili_database.Controls.Add(Me.Label35)
        Me.GroupBox_profili_database.Controls.Add(Me.Label25)
        Me.GroupBox_profili_database.Controls.Add(Me.Lunedi_accessi_entrata)
        Me.GroupBox_profili_database.Controls.Add(Me.Lunedi_accessi_pausa)
        Me.GroupBox_profili_database.Controls.Add(Me.Lunedi_accessi_rientro)
        Me.GroupBox_profili_database.Controls.Add(Me.Lunedi_accessi_uscita)
        Me.GroupBox_profili_database.Controls.Add(Me.Label26)
        Me.GroupBox_profili_database.Controls.Add(Me.Martedi_accessi_entrata)
        Me.GroupBox_profili_database.Controls.Add(Me.Martedi_accessi_pausa)
        Me.GroupBox_profili_database.Controls.Add(Me.Martedi_accessi_rientro)
        Me.GroupBox_profili_database.Controls.Add(Me.Martedi_accessi_uscita)
        Me.GroupBox_profili_database.Controls.Add(Me.Label27)
        Me.GroupBox_profili_database.Controls.Add(Me.Mercoledi_accessi_entrata)
        Me.GroupBox_profili_database.Controls.Add(Me.Mercoledi_accessi_pausa)
        Me.GroupBox_profili_database.Controls.Add(Me.Mercoledi_accessi_rientro)
        Me.GroupBox_profili_database.Controls.Add(Me.Mercoledi_accessi_uscita)
        Me.GroupBox_profili_database.Controls.Add(Me.Label28)
        Me.GroupBox_profili_database.Controls.Add(Me.Giovedi_accessi_entrata)
        Me.GroupBox_profili_database.Controls.Add(Me.Giovedi_accessi_pausa)
        Me.GroupBox_profili_database.Controls.Add(Me.Giovedi_accessi_rientro)
        Me.GroupBox_profili_database.Controls.Add(Me.Giovedi_accessi_uscita)
        Me.GroupBox_profili_database.Controls.Add(Me.Label29)
        Me.GroupBox_profili_database.Controls.Add(Me.Venerdi_accessi_entrata)
        Me.GroupBox_profili_database.Controls.Add(Me.Venerdi_accessi_pausa)
        Me.GroupBox_profili_database.Controls.Add(Me.Venerdi_accessi_rientro)
        Me.GroupBox_profili_database.Controls.Add(Me.Venerdi_accessi_uscita)
        Me.GroupBox_profili_database.Controls.Add(Me.Label30)
        Me.GroupBox_profili_database.Controls.Add(Me.Sabato_accessi_entrata)
        Me.GroupBox_profili_database.Controls.Add(Me.Sabato_accessi_pausa)
        Me.GroupBox_profili_database.Controls.Add(Me.Sabato_accessi_rientro)
        Me.GroupBox_profili_database.Controls.Add(Me.Sabato_accessi_uscita)
        Me.GroupBox_profili_database.Controls.Add(Me.Label31)
        Me.GroupBox_profili_database.Controls.Add(Me.Domenica_accessi_entrata)
        Me.GroupBox_profili_database.Controls.Add(Me.Domenica_accessi_pausa)
        Me.GroupBox_profili_database.Controls.Add(Me.Domenica_accessi_rientro)
        Me.GroupBox_profili_database.Controls.Add(Me.Domenica_accessi_uscita)
        Me.GroupBox_profili_database.Controls.Add(Me.Tasto_modifica_accessi)
        Me.GroupBox_profili_database.Controls.Add(Me.Tasto_salva_accessi)
        Me.GroupBox_profili_database.Controls.Add(Me.Leggi_Profilo_Orario)
        Me.Group_profili_rx = New System.Windows.Forms.GroupBox()
        Me.Group_profili_rx.Location = New Point(965, 369)
        Me.Group_profili_rx.Name = "Group_profili_rx"
        Me.Group_profili_rx.Size = New Size(362, 435)
        Me.Group_profili_rx.TabIndex = 1
        Me.Group_profili_rx.Text = "Profili letti dal modulo"
        Me.Lista_profili = New System.Windows.Forms.DataGridView()
        Me.Lista_profili.Location = New Point(6, 18)
        Me.Lista_profili.Name = "Lista_profili"
        Me.Lista_profili.Size = New Size(350, 380)
        Me.Lista_profili.TabIndex = 0
        Me.ButtonChiudiProfiliorario = New System.Windows.Forms.Button()
        Me.ButtonChiudiProfiliorario.Location = New Point(6, 404)
        Me.ButtonChiudiProfiliorario.Name = "ButtonChiudiProfiliorario"
        Me.ButtonChiudiProfiliorario.Size = New Size(177, 25)
        Me.ButtonChiudiProfiliorario.TabIndex = 1
        Me.ButtonChiudiProfiliorario.Text = "Chiudi"
        Me.Group_profili_rx.Controls.Add(Me.Lista_profili)
        Me.Group_profili_rx.Controls.Add(Me.ButtonChiudiProfiliorario)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label1.Location = New Point(6, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New Size(45, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Cerca"
        Me.Telefono_Ricerca = New MTGCComboBox()
        Me.Telefono_Ricerca.ColumnNum = 3
        Me.Telefono_Ricerca.ColumnWidth = "100; 110; 40"
        Me.Telefono_Ricerca.Location = New Point(57, 6)
        Me.Telefono_Ricerca.Name = "Telefono_Ricerca"
        Me.Telefono_Ricerca.Size = New Size(250, 21)
        Me.Telefono_Ricerca.TabIndex = 3
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label2.Location = New Point(313, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New Size(45, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = ""
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3.Location = New Point(364, 6)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New Size(32, 32)
        Me.PictureBox3.TabIndex = 5
        Me.Tasto_nuovo = New System.Windows.Forms.Button()
        Me.Tasto_nuovo.Location = New Point(6, 44)
        Me.Tasto_nuovo.Name = "Tasto_nuovo"
        Me.Tasto_nuovo.Size = New Size(86, 25)
        Me.Tasto_nuovo.TabIndex = 6
        Me.Tasto_nuovo.Text = "Nuovo"
        Me.Tasto_elimina = New System.Windows.Forms.Button()
        Me.Tasto_elimina.Location = New Point(98, 44)
        Me.Tasto_elimina.Name = "Tasto_elimina"
        Me.Tasto_elimina.Size = New Size(99, 25)
        Me.Tasto_elimina.TabIndex = 7
        Me.Tasto_elimina.Text = "Elimina"
        Me.Button_modifica_utenti = New System.Windows.Forms.Button()
        Me.Button_modifica_utenti.Location = New Point(203, 44)
        Me.Button_modifica_utenti.Name = "Button_modifica_utenti"
        Me.Button_modifica_utenti.Size = New Size(157, 25)
        Me.Button_modifica_utenti.TabIndex = 8
        Me.Button_modifica_utenti.Text = "Modifica"
        Me.Tasto_salva = New System.Windows.Forms.Button()
        Me.Tasto_salva.Location = New Point(366, 44)
        Me.Tasto_salva.Name = "Tasto_salva"
        Me.Tasto_salva.Size = New Size(86, 25)
        Me.Tasto_salva.TabIndex = 9
        Me.Tasto_salva.Text = "Salva"
        Me.Button_orario = New System.Windows.Forms.Button()
        Me.Button_orario.Location = New Point(458, 44)
        Me.Button_orario.Name = "Button_orario"
        Me.Button_orario.Size = New Size(99, 25)
        Me.Button_orario.TabIndex = 10
        Me.Button_orario.Text = "Orario"
        Me.Orario_accessi = New MTGCComboBox()
        Me.Orario_accessi.ColumnNum = 2
        Me.Orario_accessi.ColumnWidth = "120; 40"
        Me.Orario_accessi.Location = New Point(563, 44)
        Me.Orario_accessi.Name = "Orario_accessi"
        Me.Orario_accessi.Size = New Size(180, 21)
        Me.Orario_accessi.TabIndex = 11
        Me.Button_Utenti_rx = New System.Windows.Forms.Button()
        Me.Button_Utenti_rx.Location = New Point(6, 75)
        Me.Button_Utenti_rx.Name = "Button_Utenti_rx"
        Me.Button_Utenti_rx.Size = New Size(118, 25)
        Me.Button_Utenti_rx.TabIndex = 12
        Me.Button_Utenti_rx.Text = "Leggi utenti"
        Me.Button_invio_utenti_sel = New System.Windows.Forms.Button()
        Me.Button_invio_utenti_sel.Location = New Point(130, 75)
        Me.Button_invio_utenti_sel.Name = "Button_invio_utenti_sel"
        Me.Button_invio_utenti_sel.Size = New Size(164, 25)
        Me.Button_invio_utenti_sel.TabIndex = 13
        Me.Button_invio_utenti_sel.Text = "Invia selezionati"
        Me.Button_invio_utenti_tutti = New System.Windows.Forms.Button()
        Me.Button_invio_utenti_tutti.Location = New Point(300, 75)
        Me.Button_invio_utenti_tutti.Name = "Button_invio_utenti_tutti"
        Me.Button_invio_utenti_tutti.Size = New Size(177, 25)
        Me.Button_invio_utenti_tutti.TabIndex = 14
        Me.Button_invio_utenti_tutti.Text = "Invia tutti"
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.GroupBox18.Location = New Point(6, 106)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New Size(572, 414)
        Me.GroupBox18.TabIndex = 15
        Me.GroupBox18.Text = "Utenti"
        Me.Data_Utenti = New System.Windows.Forms.DataGridView()
        Me.Data_Utenti.Location = New Point(6, 18)
        Me.Data_Utenti.Name = "Data_Utenti"
        Me.Data_Utenti.Size = New Size(560, 390)
        Me.Data_Utenti.TabIndex = 0
        Me.Data_Utenti.AllowUserToAddRows = False
        Me.Data_Utenti.ReadOnly = True
        Me.GroupBox18.Controls.Add(Me.Data_Utenti)
        Me.TabPage0.Controls.Add(Me.GroupBox_profili_database)
        Me.TabPage0.Controls.Add(Me.Group_profili_rx)
        Me.TabPage0.Controls.Add(Me.Label1)
        Me.TabPage0.Controls.Add(Me.Telefono_Ricerca)
        Me.TabPage0.Controls.Add(Me.Label2)
        Me.TabPage0.Controls.Add(Me.PictureBox3)
        Me.TabPage0.Controls.Add(Me.Tasto_nuovo)
        Me.TabPage0.Controls.Add(Me.Tasto_elimina)
        Me.TabPage0.Controls.Add(Me.Button_modifica_utenti)
        Me.TabPage0.Controls.Add(Me.Tasto_salva)
        Me.TabPage0.Controls.Add(Me.Button_orario)
        Me.TabPage0.Controls.Add(Me.Orario_accessi)
        Me.TabPage0.Controls.Add(Me.Button_Utenti_rx)
        Me.TabPage0.Controls.Add(Me.Button_invio_utenti_sel)
        Me.TabPage0.Controls.Add(Me.Button_invio_utenti_tutti)
        Me.TabPage0.Controls.Add(Me.GroupBox18)
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "Sicurezza"
        Me.TabPage6.AutoScroll = True
        Me.GroupBox_set = New System.Windows.Forms.GroupBox()
        Me.GroupBox_set.Location = New Point(6, 6)
        Me.GroupBox_set.Name = "GroupBox_set"
        Me.GroupBox_set.Size = New Size(272, 272)
        Me.GroupBox_set.TabIndex = 0
        Me.GroupBox_set.Text = "Settori"
        Me.Sicurezza_settori_tab = New System.Windows.Forms.DataGridView()
        Me.Sicurezza_settori_tab.Location = New Point(6, 18)
        Me.Sicurezza_settori_tab.Name = "Sicurezza_settori_tab"
        Me.Sicurezza_settori_tab.Size = New Size(260, 130)
        Me.Sicurezza_settori_tab.TabIndex = 0
        Me.Sicurezza_settori_tab.AllowUserToAddRows = False
        Me.Picture_profilo_S1 = New System.Windows.Forms.PictureBox()
        Me.Picture_profilo_S1.Location = New Point(6, 154)
        Me.Picture_profilo_S1.Name = "Picture_profilo_S1"
        Me.Picture_profilo_S1.Size = New Size(32, 32)
        Me.Picture_profilo_S1.TabIndex = 1
        Me.Picture_profilo_S2 = New System.Windows.Forms.PictureBox()
        Me.Picture_profilo_S2.Location = New Point(44, 154)
        Me.Picture_profilo_S2.Name = "Picture_profilo_S2"
        Me.Picture_profilo_S2.Size = New Size(32, 32)
        Me.Picture_profilo_S2.TabIndex = 2
        Me.Picture_profilo_S3 = New System.Windows.Forms.PictureBox()
        Me.Picture_profilo_S3.Location = New Point(82, 154)
        Me.Picture_profilo_S3.Name = "Picture_profilo_S3"
        Me.Picture_profilo_S3.Size = New Size(32, 32)
        Me.Picture_profilo_S3.TabIndex = 3
        Me.Picture_profilo_S4 = New System.Windows.Forms.PictureBox()
        Me.Picture_profilo_S4.Location = New Point(120, 154)
        Me.Picture_profilo_S4.Name = "Picture_profilo_S4"
        Me.Picture_profilo_S4.Size = New Size(32, 32)
        Me.Picture_profilo_S4.TabIndex = 4
        Me.Orario_accessi_set = New MTGCComboBox()
        Me.Orario_accessi_set.ColumnNum = 2
        Me.Orario_accessi_set.ColumnWidth = "120; 40"
        Me.Orario_accessi_set.Location = New Point(6, 192)
        Me.Orario_accessi_set.Name = "Orario_accessi_set"
        Me.Orario_accessi_set.Size = New Size(180, 21)
        Me.Orario_accessi_set.TabIndex = 5
        Me.Label390 = New System.Windows.Forms.Label()
        Me.Label390.Location = New Point(6, 219)
        Me.Label390.Name = "Label390"
        Me.Label390.Size = New Size(58, 20)
        Me.Label390.TabIndex = 6
        Me.Label390.Text = "T. uscita"
        Me.Tempo_uscita = New System.Windows.Forms.ComboBox()
        Me.Tempo_uscita.Items.AddRange(New Object() {"5", "10", "15", "20", "30", "45", "60"})
        Me.Tempo_uscita.Location = New Point(70, 219)
        Me.Tempo_uscita.Name = "Tempo_uscita"
        Me.Tempo_uscita.Size = New Size(120, 21)
        Me.Tempo_uscita.TabIndex = 7
        Me.Text_Tempo_uscita = New System.Windows.Forms.TextBox()
        Me.Text_Tempo_uscita.Location = New Point(6, 246)
        Me.Text_Tempo_uscita.Name = "Text_Tempo_uscita"
        Me.Text_Tempo_uscita.Size = New Size(120, 20)
        Me.Text_Tempo_uscita.TabIndex = 8
        Me.GroupBox_set.Controls.Add(Me.Sicurezza_settori_tab)
        Me.GroupBox_set.Controls.Add(Me.Picture_profilo_S1)
        Me.GroupBox_set.Controls.Add(Me.Picture_profilo_S2)
        Me.GroupBox_set.Controls.Add(Me.Picture_profilo_S3)
        Me.GroupBox_set.Controls.Add(Me.Picture_profilo_S4)
        Me.GroupBox_set.Controls.Add(Me.Orario_accessi_set)
        Me.GroupBox_set.Controls.Add(Me.Label390)
        Me.GroupBox_set.Controls.Add(Me.Tempo_uscita)
        Me.GroupBox_set.Controls.Add(Me.Text_Tempo_uscita)
        Me.GroupBox_tas1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_tas1.Location = New Point(284, 6)
        Me.GroupBox_tas1.Name = "GroupBox_tas1"
        Me.GroupBox_tas1.Size = New Size(390, 101)
        Me.GroupBox_tas1.TabIndex = 1
        Me.GroupBox_tas1.Text = "Password 1"
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label11.Location = New Point(6, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New Size(52, 20)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Pass. 1"
        Me.Password_1 = New System.Windows.Forms.TextBox()
        Me.Password_1.Location = New Point(64, 18)
        Me.Password_1.Name = "Password_1"
        Me.Password_1.Size = New Size(120, 20)
        Me.Password_1.TabIndex = 1
        Me.Button_PW1_delete = New System.Windows.Forms.Button()
        Me.Button_PW1_delete.Location = New Point(190, 18)
        Me.Button_PW1_delete.Name = "Button_PW1_delete"
        Me.Button_PW1_delete.Size = New Size(125, 25)
        Me.Button_PW1_delete.TabIndex = 2
        Me.Button_PW1_delete.Text = "Cancella"
        Me.Pass1_S1 = New System.Windows.Forms.CheckBox()
        Me.Pass1_S1.Location = New Point(6, 49)
        Me.Pass1_S1.Name = "Pass1_S1"
        Me.Pass1_S1.Size = New Size(76, 20)
        Me.Pass1_S1.TabIndex = 3
        Me.Pass1_S1.Text = "Abilita"
        Me.Pass1_S2 = New System.Windows.Forms.CheckBox()
        Me.Pass1_S2.Location = New Point(88, 49)
        Me.Pass1_S2.Name = "Pass1_S2"
        Me.Pass1_S2.Size = New Size(76, 20)
        Me.Pass1_S2.TabIndex = 4
        Me.Pass1_S2.Text = "Abilita"
        Me.Pass1_S3 = New System.Windows.Forms.CheckBox()
        Me.Pass1_S3.Location = New Point(170, 49)
        Me.Pass1_S3.Name = "Pass1_S3"
        Me.Pass1_S3.Size = New Size(76, 20)
        Me.Pass1_S3.TabIndex = 5
        Me.Pass1_S3.Text = "Abilita"
        Me.Pass1_S4 = New System.Windows.Forms.CheckBox()
        Me.Pass1_S4.Location = New Point(252, 49)
        Me.Pass1_S4.Name = "Pass1_S4"
        Me.Pass1_S4.Size = New Size(76, 20)
        Me.Pass1_S4.TabIndex = 6
        Me.Pass1_S4.Text = "Abilita"
        Me.Label_S1_1 = New System.Windows.Forms.Label()
        Me.Label_S1_1.Location = New Point(6, 75)
        Me.Label_S1_1.Name = "Label_S1_1"
        Me.Label_S1_1.Size = New Size(90, 20)
        Me.Label_S1_1.TabIndex = 7
        Me.Label_S1_1.Text = "Settore 1"
        Me.Label_S2_1 = New System.Windows.Forms.Label()
        Me.Label_S2_1.Location = New Point(102, 75)
        Me.Label_S2_1.Name = "Label_S2_1"
        Me.Label_S2_1.Size = New Size(90, 20)
        Me.Label_S2_1.TabIndex = 8
        Me.Label_S2_1.Text = "Settore 2"
        Me.Label_S3_1 = New System.Windows.Forms.Label()
        Me.Label_S3_1.Location = New Point(198, 75)
        Me.Label_S3_1.Name = "Label_S3_1"
        Me.Label_S3_1.Size = New Size(90, 20)
        Me.Label_S3_1.TabIndex = 9
        Me.Label_S3_1.Text = "Settore 3"
        Me.Label_S4_1 = New System.Windows.Forms.Label()
        Me.Label_S4_1.Location = New Point(294, 75)
        Me.Label_S4_1.Name = "Label_S4_1"
        Me.Label_S4_1.Size = New Size(90, 20)
        Me.Label_S4_1.TabIndex = 10
        Me.Label_S4_1.Text = "Settore 4"
        Me.GroupBox_tas1.Controls.Add(Me.Label11)
        Me.GroupBox_tas1.Controls.Add(Me.Password_1)
        Me.GroupBox_tas1.Controls.Add(Me.Button_PW1_delete)
        Me.GroupBox_tas1.Controls.Add(Me.Pass1_S1)
        Me.GroupBox_tas1.Controls.Add(Me.Pass1_S2)
        Me.GroupBox_tas1.Controls.Add(Me.Pass1_S3)
        Me.GroupBox_tas1.Controls.Add(Me.Pass1_S4)
        Me.GroupBox_tas1.Controls.Add(Me.Label_S1_1)
        Me.GroupBox_tas1.Controls.Add(Me.Label_S2_1)
        Me.GroupBox_tas1.Controls.Add(Me.Label_S3_1)
        Me.GroupBox_tas1.Controls.Add(Me.Label_S4_1)
        Me.Label329 = New System.Windows.Forms.Label()
        Me.Label329.Location = New Point(680, 6)
        Me.Label329.Name = "Label329"
        Me.Label329.Size = New Size(58, 20)
        Me.Label329.TabIndex = 2
        Me.Label329.Text = "Utenti"
        Me.Label310 = New System.Windows.Forms.Label()
        Me.Label310.Location = New Point(680, 32)
        Me.Label310.Name = "Label310"
        Me.Label310.Size = New Size(58, 20)
        Me.Label310.TabIndex = 3
        Me.Label310.Text = "Utente 1"
        Me.TextUt1 = New System.Windows.Forms.TextBox()
        Me.TextUt1.Location = New Point(744, 32)
        Me.TextUt1.Name = "TextUt1"
        Me.TextUt1.Size = New Size(120, 20)
        Me.TextUt1.TabIndex = 4
        Me.Button_Ass_badge_U1 = New System.Windows.Forms.Button()
        Me.Button_Ass_badge_U1.Location = New Point(870, 32)
        Me.Button_Ass_badge_U1.Name = "Button_Ass_badge_U1"
        Me.Button_Ass_badge_U1.Size = New Size(138, 25)
        Me.Button_Ass_badge_U1.TabIndex = 5
        Me.Button_Ass_badge_U1.Text = "Badge"
        Me.Label311 = New System.Windows.Forms.Label()
        Me.Label311.Location = New Point(680, 63)
        Me.Label311.Name = "Label311"
        Me.Label311.Size = New Size(58, 20)
        Me.Label311.TabIndex = 6
        Me.Label311.Text = "Utente 2"
        Me.TextUt2 = New System.Windows.Forms.TextBox()
        Me.TextUt2.Location = New Point(744, 63)
        Me.TextUt2.Name = "TextUt2"
        Me.TextUt2.Size = New Size(120, 20)
        Me.TextUt2.TabIndex = 7
        Me.Button_Ass_badge_U2 = New System.Windows.Forms.Button()
        Me.Button_Ass_badge_U2.Location = New Point(870, 63)
        Me.Button_Ass_badge_U2.Name = "Button_Ass_badge_U2"
        Me.Button_Ass_badge_U2.Size = New Size(138, 25)
        Me.Button_Ass_badge_U2.TabIndex = 8
        Me.Button_Ass_badge_U2.Text = "Badge"
        Me.Label312 = New System.Windows.Forms.Label()
        Me.Label312.Location = New Point(680, 94)
        Me.Label312.Name = "Label312"
        Me.Label312.Size = New Size(58, 20)
        Me.Label312.TabIndex = 9
        Me.Label312.Text = "Utente 3"
        Me.TextUt3 = New System.Windows.Forms.TextBox()
        Me.TextUt3.Location = New Point(744, 94)
        Me.TextUt3.Name = "TextUt3"
        Me.TextUt3.Size = New Size(120, 20)
        Me.TextUt3.TabIndex = 10
        Me.Button_Ass_badge_U3 = New System.Windows.Forms.Button()
        Me.Button_Ass_badge_U3.Location = New Point(870, 94)
        Me.Button_Ass_badge_U3.Name = "Button_Ass_badge_U3"
        Me.Button_Ass_badge_U3.Size = New Size(138, 25)
        Me.Button_Ass_badge_U3.TabIndex = 11
        Me.Button_Ass_badge_U3.Text = "Badge"
        Me.Label313 = New System.Windows.Forms.Label()
        Me.Label313.Location = New Point(680, 125)
        Me.Label313.Name = "Label313"
        Me.Label313.Size = New Size(58, 20)
        Me.Label313.TabIndex = 12
        Me.Label313.Text = "Utente 4"
        Me.TextUt4 = New System.Windows.Forms.TextBox()
        Me.TextUt4.Location = New Point(744, 125)
        Me.TextUt4.Name = "TextUt4"
        Me.TextUt4.Size = New Size(120, 20)
        Me.TextUt4.TabIndex = 13
        Me.Button_Ass_badge_U4 = New System.Windows.Forms.Button()
        Me.Button_Ass_badge_U4.Location = New Point(870, 125)
        Me.Button_Ass_badge_U4.Name = "Button_Ass_badge_U4"
        Me.Button_Ass_badge_U4.Size = New Size(138, 25)
        Me.Button_Ass_badge_U4.TabIndex = 14
        Me.Button_Ass_badge_U4.Text = "Badge"
        Me.Label314 = New System.Windows.Forms.Label()
        Me.Label314.Location = New Point(680, 156)
        Me.Label314.Name = "Label314"
        Me.Label314.Size = New Size(58, 20)
        Me.Label314.TabIndex = 15
        Me.Label314.Text = "Utente 5"
        Me.TextUt5 = New System.Windows.Forms.TextBox()
        Me.TextUt5.Location = New Point(744, 156)
        Me.TextUt5.Name = "TextUt5"
        Me.TextUt5.Size = New Size(120, 20)
        Me.TextUt5.TabIndex = 16
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button3.Location = New Point(870, 156)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New Size(75, 25)
        Me.Button3.TabIndex = 17
        Me.Button3.Text = "Badge"
        Me.Label315 = New System.Windows.Forms.Label()
        Me.Label315.Location = New Point(680, 187)
        Me.Label315.Name = "Label315"
        Me.Label315.Size = New Size(58, 20)
        Me.Label315.TabIndex = 18
        Me.Label315.Text = "Utente 6"
        Me.TextUt6 = New System.Windows.Forms.TextBox()
        Me.TextUt6.Location = New Point(744, 187)
        Me.TextUt6.Name = "TextUt6"
        Me.TextUt6.Size = New Size(120, 20)
        Me.TextUt6.TabIndex = 19
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button4.Location = New Point(870, 187)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New Size(75, 25)
        Me.Button4.TabIndex = 20
        Me.Button4.Text = "Badge"
        Me.Label316 = New System.Windows.Forms.Label()
        Me.Label316.Location = New Point(680, 218)
        Me.Label316.Name = "Label316"
        Me.Label316.Size = New Size(58, 20)
        Me.Label316.TabIndex = 21
        Me.Label316.Text = "Utente 7"
        Me.TextUt7 = New System.Windows.Forms.TextBox()
        Me.TextUt7.Location = New Point(744, 218)
        Me.TextUt7.Name = "TextUt7"
        Me.TextUt7.Size = New Size(120, 20)
        Me.TextUt7.TabIndex = 22
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button6.Location = New Point(870, 218)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New Size(75, 25)
        Me.Button6.TabIndex = 23
        Me.Button6.Text = "Badge"
        Me.Label325 = New System.Windows.Forms.Label()
        Me.Label325.Location = New Point(680, 249)
        Me.Label325.Name = "Label325"
        Me.Label325.Size = New Size(58, 20)
        Me.Label325.TabIndex = 24
        Me.Label325.Text = "Utente 8"
        Me.TextUt8 = New System.Windows.Forms.TextBox()
        Me.TextUt8.Location = New Point(744, 249)
        Me.TextUt8.Name = "TextUt8"
        Me.TextUt8.Size = New Size(120, 20)
        Me.TextUt8.TabIndex = 25
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button8.Location = New Point(870, 249)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New Size(75, 25)
        Me.Button8.TabIndex = 26
        Me.Button8.Text = "Badge"
        Me.GroupBox_tast2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_tast2.Location = New Point(6, 284)
        Me.GroupBox_tast2.Name = "GroupBox_tast2"
        Me.GroupBox_tast2.Size = New Size(390, 101)
        Me.GroupBox_tast2.TabIndex = 27
        Me.GroupBox_tast2.Text = "Password 2"
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label36.Location = New Point(6, 18)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New Size(52, 20)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Pass. 2"
        Me.Password_2 = New System.Windows.Forms.TextBox()
        Me.Password_2.Location = New Point(64, 18)
        Me.Password_2.Name = "Password_2"
        Me.Password_2.Size = New Size(120, 20)
        Me.Password_2.TabIndex = 1
        Me.Button_PW2_delete = New System.Windows.Forms.Button()
        Me.Button_PW2_delete.Location = New Point(190, 18)
        Me.Button_PW2_delete.Name = "Button_PW2_delete"
        Me.Button_PW2_delete.Size = New Size(125, 25)
        Me.Button_PW2_delete.TabIndex = 2
        Me.Button_PW2_delete.Text = "Cancella"
        Me.Pass2_S1 = New System.Windows.Forms.CheckBox()
        Me.Pass2_S1.Location = New Point(6, 49)
        Me.Pass2_S1.Name = "Pass2_S1"
        Me.Pass2_S1.Size = New Size(76, 20)
        Me.Pass2_S1.TabIndex = 3
        Me.Pass2_S1.Text = "Abilita"
        Me.Pass2_S2 = New System.Windows.Forms.CheckBox()
        Me.Pass2_S2.Location = New Point(88, 49)
        Me.Pass2_S2.Name = "Pass2_S2"
        Me.Pass2_S2.Size = New Size(76, 20)
        Me.Pass2_S2.TabIndex = 4
        Me.Pass2_S2.Text = "Abilita"
        Me.Pass2_S3 = New System.Windows.Forms.CheckBox()
        Me.Pass2_S3.Location = New Point(170, 49)
        Me.Pass2_S3.Name = "Pass2_S3"
        Me.Pass2_S3.Size = New Size(76, 20)
        Me.Pass2_S3.TabIndex = 5
        Me.Pass2_S3.Text = "Abilita"
        Me.Pass2_S4 = New System.Windows.Forms.CheckBox()
        Me.Pass2_S4.Location = New Point(252, 49)
        Me.Pass2_S4.Name = "Pass2_S4"
        Me.Pass2_S4.Size = New Size(76, 20)
        Me.Pass2_S4.TabIndex = 6
        Me.Pass2_S4.Text = "Abilita"
        Me.Label_S1_2 = New System.Windows.Forms.Label()
        Me.Label_S1_2.Location = New Point(6, 75)
        Me.Label_S1_2.Name = "Label_S1_2"
        Me.Label_S1_2.Size = New Size(90, 20)
        Me.Label_S1_2.TabIndex = 7
        Me.Label_S1_2.Text = "Settore 1"
        Me.Label_S2_2 = New System.Windows.Forms.Label()
        Me.Label_S2_2.Location = New Point(102, 75)
        Me.Label_S2_2.Name = "Label_S2_2"
        Me.Label_S2_2.Size = New Size(90, 20)
        Me.Label_S2_2.TabIndex = 8
        Me.Label_S2_2.Text = "Settore 2"
        Me.Label_S3_2 = New System.Windows.Forms.Label()
        Me.Label_S3_2.Location = New Point(198, 75)
        Me.Label_S3_2.Name = "Label_S3_2"
        Me.Label_S3_2.Size = New Size(90, 20)
        Me.Label_S3_2.TabIndex = 9
        Me.Label_S3_2.Text = "Settore 3"
        Me.Label_S4_2 = New System.Windows.Forms.Label()
        Me.Label_S4_2.Location = New Point(294, 75)
        Me.Label_S4_2.Name = "Label_S4_2"
        Me.Label_S4_2.Size = New Size(90, 20)
        Me.Label_S4_2.TabIndex = 10
        Me.Label_S4_2.Text = "Settore 4"
        Me.GroupBox_tast2.Controls.Add(Me.Label36)
        Me.GroupBox_tast2.Controls.Add(Me.Password_2)
        Me.GroupBox_tast2.Controls.Add(Me.Button_PW2_delete)
        Me.GroupBox_tast2.Controls.Add(Me.Pass2_S1)
        Me.GroupBox_tast2.Controls.Add(Me.Pass2_S2)
        Me.GroupBox_tast2.Controls.Add(Me.Pass2_S3)
        Me.GroupBox_tast2.Controls.Add(Me.Pass2_S4)
        Me.GroupBox_tast2.Controls.Add(Me.Label_S1_2)
        Me.GroupBox_tast2.Controls.Add(Me.Label_S2_2)
        Me.GroupBox_tast2.Controls.Add(Me.Label_S3_2)
        Me.GroupBox_tast2.Controls.Add(Me.Label_S4_2)
        Me.GroupBox_tast3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_tast3.Location = New Point(402, 284)
        Me.GroupBox_tast3.Name = "GroupBox_tast3"
        Me.GroupBox_tast3.Size = New Size(390, 101)
        Me.GroupBox_tast3.TabIndex = 28
        Me.GroupBox_tast3.Text = "Password 3"
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label37.Location = New Point(6, 18)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New Size(52, 20)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "Pass. 3"
        Me.Password_3 = New System.Windows.Forms.TextBox()
        Me.Password_3.Location = New Point(64, 18)
        Me.Password_3.Name = "Password_3"
        Me.Password_3.Size = New Size(120, 20)
        Me.Password_3.TabIndex = 1
        Me.Button_PW3_delete = New System.Windows.Forms.Button()
        Me.Button_PW3_delete.Location = New Point(190, 18)
        Me.Button_PW3_delete.Name = "Button_PW3_delete"
        Me.Button_PW3_delete.Size = New Size(125, 25)
        Me.Button_PW3_delete.TabIndex = 2
        Me.Button_PW3_delete.Text = "Cancella"
        Me.Pass3_S1 = New System.Windows.Forms.CheckBox()
        Me.Pass3_S1.Location = New Point(6, 49)
        Me.Pass3_S1.Name = "Pass3_S1"
        Me.Pass3_S1.Size = New Size(76, 20)
        Me.Pass3_S1.TabIndex = 3
        Me.Pass3_S1.Text = "Abilita"
        Me.Pass3_S2 = New System.Windows.Forms.CheckBox()
        Me.Pass3_S2.Location = New Point(88, 49)
        Me.Pass3_S2.Name = "Pass3_S2"
        Me.Pass3_S2.Size = New Size(76, 20)
        Me.Pass3_S2.TabIndex = 4
        Me.Pass3_S2.Text = "Abilita"
        Me.Pass3_S3 = New System.Windows.Forms.CheckBox()
        Me.Pass3_S3.Location = New Point(170, 49)
        Me.Pass3_S3.Name = "Pass3_S3"
        Me.Pass3_S3.Size = New Size(76, 20)
        Me.Pass3_S3.TabIndex = 5
        Me.Pass3_S3.Text = "Abilita"
        Me.Pass3_S4 = New System.Windows.Forms.CheckBox()
        Me.Pass3_S4.Location = New Point(252, 49)
        Me.Pass3_S4.Name = "Pass3_S4"
        Me.Pass3_S4.Size = New Size(76, 20)
        Me.Pass3_S4.TabIndex = 6
        Me.Pass3_S4.Text = "Abilita"
        Me.Label_S1_3 = New System.Windows.Forms.Label()
        Me.Label_S1_3.Location = New Point(6, 75)
        Me.Label_S1_3.Name = "Label_S1_3"
        Me.Label_S1_3.Size = New Size(90, 20)
        Me.Label_S1_3.TabIndex = 7
        Me.Label_S1_3.Text = "Settore 1"
        Me.Label_S2_3 = New System.Windows.Forms.Label()
        Me.Label_S2_3.Location = New Point(102, 75)
        Me.Label_S2_3.Name = "Label_S2_3"
        Me.Label_S2_3.Size = New Size(90, 20)
        Me.Label_S2_3.TabIndex = 8
        Me.Label_S2_3.Text = "Settore 2"
        Me.Label_S3_3 = New System.Windows.Forms.Label()
        Me.Label_S3_3.Location = New Point(198, 75)
        Me.Label_S3_3.Name = "Label_S3_3"
        Me.Label_S3_3.Size = New Size(90, 20)
        Me.Label_S3_3.TabIndex = 9
        Me.Label_S3_3.Text = "Settore 3"
        Me.Label_S4_3 = New System.Windows.Forms.Label()
        Me.Label_S4_3.Location = New Point(294, 75)
        Me.Label_S4_3.Name = "Label_S4_3"
        Me.Label_S4_3.Size = New Size(90, 20)
        Me.Label_S4_3.TabIndex = 10
        Me.Label_S4_3.Text = "Settore 4"
        Me.GroupBox_tast3.Controls.Add(Me.Label37)
        Me.GroupBox_tast3.Controls.Add(Me.Password_3)
        Me.GroupBox_tast3.Controls.Add(Me.Button_PW3_delete)
        Me.GroupBox_tast3.Controls.Add(Me.Pass3_S1)
        Me.GroupBox_tast3.Controls.Add(Me.Pass3_S2)
        Me.GroupBox_tast3.Controls.Add(Me.Pass3_S3)
        Me.GroupBox_tast3.Controls.Add(Me.Pass3_S4)
        Me.GroupBox_tast3.Controls.Add(Me.Label_S1_3)
        Me.GroupBox_tast3.Controls.Add(Me.Label_S2_3)
        Me.GroupBox_tast3.Controls.Add(Me.Label_S3_3)
        Me.GroupBox_tast3.Controls.Add(Me.Label_S4_3)
        Me.GroupBox_tast4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_tast4.Location = New Point(798, 284)
        Me.GroupBox_tast4.Name = "GroupBox_tast4"
        Me.GroupBox_tast4.Size = New Size(390, 101)
        Me.GroupBox_tast4.TabIndex = 29
        Me.GroupBox_tast4.Text = "Password 4"
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label48.Location = New Point(6, 18)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New Size(52, 20)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "Pass. 4"
        Me.Password_4 = New System.Windows.Forms.TextBox()
        Me.Password_4.Location = New Point(64, 18)
        Me.Password_4.Name = "Password_4"
        Me.Password_4.Size = New Size(120, 20)
        Me.Password_4.TabIndex = 1
        Me.Button_PW4_delete = New System.Windows.Forms.Button()
        Me.Button_PW4_delete.Location = New Point(190, 18)
        Me.Button_PW4_delete.Name = "Button_PW4_delete"
        Me.Button_PW4_delete.Size = New Size(125, 25)
        Me.Button_PW4_delete.TabIndex = 2
        Me.Button_PW4_delete.Text = "Cancella"
        Me.Pass4_S1 = New System.Windows.Forms.CheckBox()
        Me.Pass4_S1.Location = New Point(6, 49)
        Me.Pass4_S1.Name = "Pass4_S1"
        Me.Pass4_S1.Size = New Size(76, 20)
        Me.Pass4_S1.TabIndex = 3
        Me.Pass4_S1.Text = "Abilita"
        Me.Pass4_S2 = New System.Windows.Forms.CheckBox()
        Me.Pass4_S2.Location = New Point(88, 49)
        Me.Pass4_S2.Name = "Pass4_S2"
        Me.Pass4_S2.Size = New Size(76, 20)
        Me.Pass4_S2.TabIndex = 4
        Me.Pass4_S2.Text = "Abilita"
        Me.Pass4_S3 = New System.Windows.Forms.CheckBox()
        Me.Pass4_S3.Location = New Point(170, 49)
        Me.Pass4_S3.Name = "Pass4_S3"
        Me.Pass4_S3.Size = New Size(76, 20)
        Me.Pass4_S3.TabIndex = 5
        Me.Pass4_S3.Text = "Abilita"
        Me.Pass4_S4 = New System.Windows.Forms.CheckBox()
        Me.Pass4_S4.Location = New Point(252, 49)
        Me.Pass4_S4.Name = "Pass4_S4"
        Me.Pass4_S4.Size = New Size(76, 20)
        Me.Pass4_S4.TabIndex = 6
        Me.Pass4_S4.Text = "Abilita"
        Me.Label_S1_4 = New System.Windows.Forms.Label()
        Me.Label_S1_4.Location = New Point(6, 75)
        Me.Label_S1_4.Name = "Label_S1_4"
        Me.Label_S1_4.Size = New Size(90, 20)
        Me.Label_S1_4.TabIndex = 7
        Me.Label_S1_4.Text = "Settore 1"
        Me.Label_S2_4 = New System.Windows.Forms.Label()
        Me.Label_S2_4.Location = New Point(102, 75)
        Me.Label_S2_4.Name = "Label_S2_4"
        Me.Label_S2_4.Size = New Size(90, 20)
        Me.Label_S2_4.TabIndex = 8
        Me.Label_S2_4.Text = "Settore 2"
        Me.Label_S3_4 = New System.Windows.Forms.Label()
        Me.Label_S3_4.Location = New Point(198, 75)
        Me.Label_S3_4.Name = "Label_S3_4"
        Me.Label_S3_4.Size = New Size(90, 20)
        Me.Label_S3_4.TabIndex = 9
        Me.Label_S3_4.Text = "Settore 3"
        Me.Label_S4_4 = New System.Windows.Forms.Label()
        Me.Label_S4_4.Location = New Point(294, 75)
        Me.Label_S4_4.Name = "Label_S4_4"
        Me.Label_S4_4.Size = New Size(90, 20)
        Me.Label_S4_4.TabIndex = 10
        Me.Label_S4_4.Text = "Settore 4"
        Me.GroupBox_tast4.Controls.Add(Me.Label48)
        Me.GroupBox_tast4.Controls.Add(Me.Password_4)
        Me.GroupBox_tast4.Controls.Add(Me.Button_PW4_delete)
        Me.GroupBox_tast4.Controls.Add(Me.Pass4_S1)
        Me.GroupBox_tast4.Controls.Add(Me.Pass4_S2)
        Me.GroupBox_tast4.Controls.Add(Me.Pass4_S3)
        Me.GroupBox_tast4.Controls.Add(Me.Pass4_S4)
        Me.GroupBox_tast4.Controls.Add(Me.Label_S1_4)
        Me.GroupBox_tast4.Controls.Add(Me.Label_S2_4)
        Me.GroupBox_tast4.Controls.Add(Me.Label_S3_4)
        Me.GroupBox_tast4.Controls.Add(Me.Label_S4_4)
        Me.TabPage6.Controls.Add(Me.GroupBox_set)
        Me.TabPage6.Controls.Add(Me.GroupBox_tas1)
        Me.TabPage6.Controls.Add(Me.Label329)
        Me.TabPage6.Controls.Add(Me.Label310)
        Me.TabPage6.Controls.Add(Me.TextUt1)
        Me.TabPage6.Controls.Add(Me.Button_Ass_badge_U1)
        Me.TabPage6.Controls.Add(Me.Label311)
        Me.TabPage6.Controls.Add(Me.TextUt2)
        Me.TabPage6.Controls.Add(Me.Button_Ass_badge_U2)
        Me.TabPage6.Controls.Add(Me.Label312)
        Me.TabPage6.Controls.Add(Me.TextUt3)
        Me.TabPage6.Controls.Add(Me.Button_Ass_badge_U3)
        Me.TabPage6.Controls.Add(Me.Label313)
        Me.TabPage6.Controls.Add(Me.TextUt4)
        Me.TabPage6.Controls.Add(Me.Button_Ass_badge_U4)
        Me.TabPage6.Controls.Add(Me.Label314)
        Me.TabPage6.Controls.Add(Me.TextUt5)
        Me.TabPage6.Controls.Add(Me.Button3)
        Me.TabPage6.Controls.Add(Me.Label315)
        Me.TabPage6.Controls.Add(Me.TextUt6)
        Me.TabPage6.Controls.Add(Me.Button4)
        Me.TabPage6.Controls.Add(Me.Label316)
        Me.TabPage6.Controls.Add(Me.TextUt7)
        Me.TabPage6.Controls.Add(Me.Button6)
        Me.TabPage6.Controls.Add(Me.Label325)
        Me.TabPage6.Controls.Add(Me.TextUt8)
        Me.TabPage6.Controls.Add(Me.Button8)
        Me.TabPage6.Controls.Add(Me.GroupBox_tast2)
        Me.TabPage6.Controls.Add(Me.GroupBox_tast3)
        Me.TabPage6.Controls.Add(Me.GroupBox_tast4)
        Me.Button_Pass_Azioni = New System.Windows.Forms.Button()
        Me.Button_Pass_Azioni.Location = New Point(284, 113)
        Me.Button_Pass_Azioni.Name = "Button_Pass_Azioni"
        Me.Button_Pass_Azioni.Size = New Size(200, 25)
        Me.Button_Pass_Azioni.TabIndex = 30
        Me.Button_Pass_Azioni.Text = "Invia password e settori"
        Me.TabPage6.Controls.Add(Me.Button_Pass_Azioni)
    End Sub

End Class
