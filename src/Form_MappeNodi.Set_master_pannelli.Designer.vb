Partial Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_MappeNodi))
        Me.GroupBox_Posta_Master.Size = New System.Drawing.Size(616, 297)
        Me.GroupBox_Posta_Master.TabIndex = 799
        Me.GroupBox_Posta_Master.TabStop = False
        Me.GroupBox_Posta_Master.Text = "Set Posta DB"
        '
        'Button_salva_web
        '
        Me.Button_salva_web.BackgroundImage = My.Resources.Resources.FloppyDisk
        Me.Button_salva_web.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_salva_web.Location = New System.Drawing.Point(555, 253)
        Me.Button_salva_web.Name = "Button_salva_web"
        Me.Button_salva_web.Size = New System.Drawing.Size(35, 32)
        Me.Button_salva_web.TabIndex = 792
        Me.Button_salva_web.UseVisualStyleBackColor = True
        '
        'Button_ip_server
        '
        Me.Button_ip_server.Image = My.Resources.Resources.S_INGRANAGGI
        Me.Button_ip_server.Location = New System.Drawing.Point(116, 44)
        Me.Button_ip_server.Name = "Button_ip_server"
        Me.Button_ip_server.Size = New System.Drawing.Size(30, 29)
        Me.Button_ip_server.TabIndex = 802
        Me.Button_ip_server.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label47.Location = New System.Drawing.Point(153, 68)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(73, 15)
        Me.Label47.TabIndex = 765
        Me.Label47.Text = "Server Posta"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Ip_posta1
        '
        Me.Ip_posta1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Ip_posta1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ip_posta1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ip_posta1.ForeColor = System.Drawing.Color.Teal
        Me.Ip_posta1.Location = New System.Drawing.Point(266, 44)
        Me.Ip_posta1.MaxLength = 3
        Me.Ip_posta1.Name = "Ip_posta1"
        Me.Ip_posta1.Size = New System.Drawing.Size(32, 15)
        Me.Ip_posta1.TabIndex = 754
        Me.Ip_posta1.Text = "-"
        Me.Ip_posta1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Navy
        Me.Label46.Location = New System.Drawing.Point(175, 44)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(74, 16)
        Me.Label46.TabIndex = 754
        Me.Label46.Text = "ip Provaider"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Server_posta_text
        '
        Me.Server_posta_text.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Server_posta_text.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Server_posta_text.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Server_posta_text.ForeColor = System.Drawing.Color.DarkBlue
        Me.Server_posta_text.Location = New System.Drawing.Point(245, 68)
        Me.Server_posta_text.MaxLength = 32
        Me.Server_posta_text.Name = "Server_posta_text"
        Me.Server_posta_text.Size = New System.Drawing.Size(167, 15)
        Me.Server_posta_text.TabIndex = 764
        Me.Server_posta_text.Text = "-"
        Me.Server_posta_text.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Ip_posta2
        '
        Me.Ip_posta2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Ip_posta2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ip_posta2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ip_posta2.ForeColor = System.Drawing.Color.Teal
        Me.Ip_posta2.Location = New System.Drawing.Point(304, 44)
        Me.Ip_posta2.MaxLength = 3
        Me.Ip_posta2.Name = "Ip_posta2"
        Me.Ip_posta2.Size = New System.Drawing.Size(32, 15)
        Me.Ip_posta2.TabIndex = 755
        Me.Ip_posta2.Text = "-"
        Me.Ip_posta2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Ip_posta3
        '
        Me.Ip_posta3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Ip_posta3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ip_posta3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ip_posta3.ForeColor = System.Drawing.Color.Teal
        Me.Ip_posta3.Location = New System.Drawing.Point(342, 45)
        Me.Ip_posta3.MaxLength = 3
        Me.Ip_posta3.Name = "Ip_posta3"
        Me.Ip_posta3.Size = New System.Drawing.Size(32, 15)
        Me.Ip_posta3.TabIndex = 756
        Me.Ip_posta3.Text = "-"
        Me.Ip_posta3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Chek_Notifiche_allarmi
        '
        Me.Chek_Notifiche_allarmi.AutoSize = True
        Me.Chek_Notifiche_allarmi.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chek_Notifiche_allarmi.ForeColor = System.Drawing.Color.OrangeRed
        Me.Chek_Notifiche_allarmi.Location = New System.Drawing.Point(19, 257)
        Me.Chek_Notifiche_allarmi.Name = "Chek_Notifiche_allarmi"
        Me.Chek_Notifiche_allarmi.Size = New System.Drawing.Size(226, 16)
        Me.Chek_Notifiche_allarmi.TabIndex = 803
        Me.Chek_Notifiche_allarmi.Text = "Abilita a ricevere notifiche Mail  Allarmi Nodi"
        Me.Chek_Notifiche_allarmi.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Location = New System.Drawing.Point(132, 206)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(105, 16)
        Me.Label41.TabIndex = 762
        Me.Label41.Text = "Posta Destinatario"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Ip_posta4
        '
        Me.Ip_posta4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Ip_posta4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ip_posta4.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ip_posta4.ForeColor = System.Drawing.Color.Teal
        Me.Ip_posta4.Location = New System.Drawing.Point(380, 45)
        Me.Ip_posta4.MaxLength = 3
        Me.Ip_posta4.Name = "Ip_posta4"
        Me.Ip_posta4.Size = New System.Drawing.Size(32, 15)
        Me.Ip_posta4.TabIndex = 757
        Me.Ip_posta4.Text = "-"
        Me.Ip_posta4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Navy
        Me.Label42.Location = New System.Drawing.Point(115, 185)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(122, 16)
        Me.Label42.TabIndex = 761
        Me.Label42.Text = "Intestazione Mittente"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Porta_posta
        '
        Me.Porta_posta.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Porta_posta.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Porta_posta.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Porta_posta.ForeColor = System.Drawing.Color.Navy
        Me.Porta_posta.Location = New System.Drawing.Point(220, 112)
        Me.Porta_posta.MaxLength = 5
        Me.Porta_posta.Name = "Porta_posta"
        Me.Porta_posta.Size = New System.Drawing.Size(54, 15)
        Me.Porta_posta.TabIndex = 746
        Me.Porta_posta.Text = "25"
        Me.Porta_posta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Mittente_posta
        '
        Me.Mittente_posta.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Mittente_posta.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mittente_posta.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mittente_posta.ForeColor = System.Drawing.Color.DarkBlue
        Me.Mittente_posta.Location = New System.Drawing.Point(244, 206)
        Me.Mittente_posta.MaxLength = 30
        Me.Mittente_posta.Name = "Mittente_posta"
        Me.Mittente_posta.Size = New System.Drawing.Size(167, 15)
        Me.Mittente_posta.TabIndex = 751
        Me.Mittente_posta.Text = "-"
        Me.Mittente_posta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Navy
        Me.Label43.Location = New System.Drawing.Point(179, 165)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(58, 16)
        Me.Label43.TabIndex = 760
        Me.Label43.Text = "Pw Posta"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Mittente_nome
        '
        Me.Mittente_nome.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Mittente_nome.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mittente_nome.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mittente_nome.ForeColor = System.Drawing.Color.DarkBlue
        Me.Mittente_nome.Location = New System.Drawing.Point(244, 184)
        Me.Mittente_nome.MaxLength = 30
        Me.Mittente_nome.Name = "Mittente_nome"
        Me.Mittente_nome.Size = New System.Drawing.Size(167, 15)
        Me.Mittente_nome.TabIndex = 750
        Me.Mittente_nome.Text = "-"
        Me.Mittente_nome.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Pw_posta
        '
        Me.Pw_posta.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pw_posta.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pw_posta.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pw_posta.ForeColor = System.Drawing.Color.Navy
        Me.Pw_posta.Location = New System.Drawing.Point(244, 164)
        Me.Pw_posta.MaxLength = 20
        Me.Pw_posta.Name = "Pw_posta"
        Me.Pw_posta.Size = New System.Drawing.Size(168, 15)
        Me.Pw_posta.TabIndex = 748
        Me.Pw_posta.Text = "-"
        Me.Pw_posta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Check_autor_posta
        '
        Me.Check_autor_posta.AutoSize = True
        Me.Check_autor_posta.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check_autor_posta.ForeColor = System.Drawing.Color.Navy
        Me.Check_autor_posta.Location = New System.Drawing.Point(286, 112)
        Me.Check_autor_posta.Name = "Check_autor_posta"
        Me.Check_autor_posta.Size = New System.Drawing.Size(137, 17)
        Me.Check_autor_posta.TabIndex = 763
        Me.Check_autor_posta.Text = "Invio con Autenticazione"
        Me.Check_autor_posta.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(173, 145)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(63, 16)
        Me.Label44.TabIndex = 759
        Me.Label44.Text = "User Posta"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Navy
        Me.Label45.Location = New System.Drawing.Point(177, 111)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(40, 16)
        Me.Label45.TabIndex = 758
        Me.Label45.Text = "Porta "
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'User_posta
        '
        Me.User_posta.BackColor = System.Drawing.Color.WhiteSmoke
        Me.User_posta.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.User_posta.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.User_posta.ForeColor = System.Drawing.Color.Navy
        Me.User_posta.Location = New System.Drawing.Point(244, 144)
        Me.User_posta.MaxLength = 30
        Me.User_posta.Name = "User_posta"
        Me.User_posta.Size = New System.Drawing.Size(168, 15)
        Me.User_posta.TabIndex = 747
        Me.User_posta.Text = "-"
        Me.User_posta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox8.Controls.Add(Me.Label2)
        Me.GroupBox8.Controls.Add(Me.Text_centrale)
        Me.GroupBox8.Controls.Add(Me.Chek_Rele_Buzzer)
        Me.GroupBox8.Controls.Add(Me.Button_el_par_all_master)
        Me.GroupBox8.Controls.Add(Me.Ricerca_centrali_sede)
        Me.GroupBox8.Controls.Add(Me.Chek_Lan_allarmi)
        Me.GroupBox8.Controls.Add(Me.Text_mod_sic)
        Me.GroupBox8.Controls.Add(Me.Text_dato_L_1)
        Me.GroupBox8.Controls.Add(Me.Text_dato_H_1)
        Me.GroupBox8.Controls.Add(Me.Nodo_edit1)
        Me.GroupBox8.Controls.Add(Me.Dato_L_Edit1)
        Me.GroupBox8.Controls.Add(Me.Text_nodo_1)
        Me.GroupBox8.Controls.Add(Me.Dato_H_Edit1)
        Me.GroupBox8.Controls.Add(Me.Text_perif_1)
        Me.GroupBox8.Controls.Add(Me.Periferica_Edit1)
        Me.GroupBox8.Font = New System.Drawing.Font("Century Gothic", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.Red
        Me.GroupBox8.Location = New System.Drawing.Point(22, 332)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(619, 114)
        Me.GroupBox8.TabIndex = 806
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Azione su allarme"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(322, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 16)
        Me.Label2.TabIndex = 829
        Me.Label2.Text = "Centrale"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text_centrale
        '
        Me.Text_centrale.BackColor = System.Drawing.Color.Aquamarine
        Me.Text_centrale.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_centrale.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Text_centrale.ForeColor = System.Drawing.Color.DimGray
        Me.Text_centrale.Location = New System.Drawing.Point(469, 77)
        Me.Text_centrale.Name = "Text_centrale"
        Me.Text_centrale.ReadOnly = True
        Me.Text_centrale.Size = New System.Drawing.Size(124, 15)
        Me.Text_centrale.TabIndex = 830
        Me.Text_centrale.Tag = ""
        Me.Text_centrale.Text = "-"
        Me.Text_centrale.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Chek_Rele_Buzzer
        '
        Me.Chek_Rele_Buzzer.AutoSize = True
        Me.Chek_Rele_Buzzer.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chek_Rele_Buzzer.ForeColor = System.Drawing.Color.Navy
        Me.Chek_Rele_Buzzer.Location = New System.Drawing.Point(297, 36)
        Me.Chek_Rele_Buzzer.Name = "Chek_Rele_Buzzer"
        Me.Chek_Rele_Buzzer.Size = New System.Drawing.Size(143, 16)
        Me.Chek_Rele_Buzzer.TabIndex = 805
        Me.Chek_Rele_Buzzer.Text = "Relè Allarme Segue BUZZER"
        Me.Chek_Rele_Buzzer.UseVisualStyleBackColor = True
        '
        'Button_el_par_all_master
        '
        Me.Button_el_par_all_master.BackColor = System.Drawing.Color.LightCoral
        Me.Button_el_par_all_master.BackgroundImage = My.Resources.Resources.Delete
        Me.Button_el_par_all_master.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_el_par_all_master.Location = New System.Drawing.Point(14, 77)
        Me.Button_el_par_all_master.Name = "Button_el_par_all_master"
        Me.Button_el_par_all_master.Size = New System.Drawing.Size(24, 27)
        Me.Button_el_par_all_master.TabIndex = 826
        Me.Button_el_par_all_master.UseVisualStyleBackColor = False
        '
        'Ricerca_centrali_sede
        '
        Me.Ricerca_centrali_sede.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Ricerca_centrali_sede.ArrowColor = System.Drawing.Color.Black
        Me.Ricerca_centrali_sede.BindedControl = Nothing
        Me.Ricerca_centrali_sede.BorderStyle = MTGCComboBox.TipiBordi.Fixed3D
        Me.Ricerca_centrali_sede.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Ricerca_centrali_sede.ColumnNum = 4
        Me.Ricerca_centrali_sede.ColumnWidth = "80; 120; 0;0"
        Me.Ricerca_centrali_sede.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Ricerca_centrali_sede.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Ricerca_centrali_sede.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Ricerca_centrali_sede.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Ricerca_centrali_sede.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Ricerca_centrali_sede.DisplayMember = "Text"
        Me.Ricerca_centrali_sede.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Ricerca_centrali_sede.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Ricerca_centrali_sede.DropDownForeColor = System.Drawing.Color.Black
        Me.Ricerca_centrali_sede.DropDownStyle = MTGCComboBox.CustomDropDownStyle.DropDown
        Me.Ricerca_centrali_sede.DropDownWidth = 200
        Me.Ricerca_centrali_sede.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.Ricerca_centrali_sede.GridLineColor = System.Drawing.Color.LightGray
        Me.Ricerca_centrali_sede.GridLineHorizontal = False
        Me.Ricerca_centrali_sede.GridLineVertical = False
        Me.Ricerca_centrali_sede.LoadingType = MTGCComboBox.CaricamentoCombo.ComboBoxItem
        Me.Ricerca_centrali_sede.Location = New System.Drawing.Point(294, 74)
        Me.Ricerca_centrali_sede.ManagingFastMouseMoving = True
        Me.Ricerca_centrali_sede.ManagingFastMouseMovingInterval = 30
        Me.Ricerca_centrali_sede.Name = "Ricerca_centrali_sede"
        Me.Ricerca_centrali_sede.SelectedItem = Nothing
        Me.Ricerca_centrali_sede.SelectedValue = Nothing
        Me.Ricerca_centrali_sede.Size = New System.Drawing.Size(22, 22)
        Me.Ricerca_centrali_sede.TabIndex = 827
        '
        'Chek_Lan_allarmi
        '
        Me.Chek_Lan_allarmi.AutoSize = True
        Me.Chek_Lan_allarmi.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chek_Lan_allarmi.ForeColor = System.Drawing.Color.Green
        Me.Chek_Lan_allarmi.Location = New System.Drawing.Point(297, 20)
        Me.Chek_Lan_allarmi.Name = "Chek_Lan_allarmi"
        Me.Chek_Lan_allarmi.Size = New System.Drawing.Size(172, 16)
        Me.Chek_Lan_allarmi.TabIndex = 804
        Me.Chek_Lan_allarmi.Text = "Abilita Invio Allarmi su porta LAN"
        Me.Chek_Lan_allarmi.UseVisualStyleBackColor = True
        '
        'Text_mod_sic
        '
        Me.Text_mod_sic.BackColor = System.Drawing.Color.Aquamarine
        Me.Text_mod_sic.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_mod_sic.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Text_mod_sic.ForeColor = System.Drawing.Color.DimGray
        Me.Text_mod_sic.Location = New System.Drawing.Point(381, 77)
        Me.Text_mod_sic.Name = "Text_mod_sic"
        Me.Text_mod_sic.ReadOnly = True
        Me.Text_mod_sic.Size = New System.Drawing.Size(78, 15)
        Me.Text_mod_sic.TabIndex = 828
        Me.Text_mod_sic.Tag = ""
        Me.Text_mod_sic.Text = "-"
        Me.Text_mod_sic.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_L_1
        '
        Me.Text_dato_L_1.BackColor = System.Drawing.Color.Silver
        Me.Text_dato_L_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_L_1.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Text_dato_L_1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Text_dato_L_1.Location = New System.Drawing.Point(154, 90)
        Me.Text_dato_L_1.Name = "Text_dato_L_1"
        Me.Text_dato_L_1.ReadOnly = True
        Me.Text_dato_L_1.Size = New System.Drawing.Size(90, 14)
        Me.Text_dato_L_1.TabIndex = 824
        Me.Text_dato_L_1.Text = "-"
        Me.Text_dato_L_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Text_dato_H_1
        '
        Me.Text_dato_H_1.BackColor = System.Drawing.Color.Silver
        Me.Text_dato_H_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_dato_H_1.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Text_dato_H_1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Text_dato_H_1.Location = New System.Drawing.Point(153, 64)
        Me.Text_dato_H_1.Name = "Text_dato_H_1"
        Me.Text_dato_H_1.ReadOnly = True
        Me.Text_dato_H_1.Size = New System.Drawing.Size(90, 14)
        Me.Text_dato_H_1.TabIndex = 825
        Me.Text_dato_H_1.Text = "-"
        Me.Text_dato_H_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Nodo_edit1
        '
        Me.Nodo_edit1.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Nodo_edit1.ArrowColor = System.Drawing.Color.DeepSkyBlue
        Me.Nodo_edit1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Nodo_edit1.BindedControl = Nothing
        Me.Nodo_edit1.BorderStyle = MTGCComboBox.TipiBordi.Fixed3D
        Me.Nodo_edit1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Nodo_edit1.ColumnNum = 4
        Me.Nodo_edit1.ColumnWidth = "35; 150; 90;0"
        Me.Nodo_edit1.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Nodo_edit1.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Nodo_edit1.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Nodo_edit1.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Nodo_edit1.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Nodo_edit1.DisplayMember = "Text"
        Me.Nodo_edit1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Nodo_edit1.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Nodo_edit1.DropDownForeColor = System.Drawing.Color.Black
        Me.Nodo_edit1.DropDownStyle = MTGCComboBox.CustomDropDownStyle.DropDown
        Me.Nodo_edit1.DropDownWidth = 295
        Me.Nodo_edit1.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.Nodo_edit1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Nodo_edit1.GridLineColor = System.Drawing.Color.LightGray
        Me.Nodo_edit1.GridLineHorizontal = False
        Me.Nodo_edit1.GridLineVertical = False
        Me.Nodo_edit1.LoadingType = MTGCComboBox.CaricamentoCombo.ComboBoxItem
        Me.Nodo_edit1.Location = New System.Drawing.Point(252, 12)
        Me.Nodo_edit1.ManagingFastMouseMoving = True
        Me.Nodo_edit1.ManagingFastMouseMovingInterval = 30
        Me.Nodo_edit1.Name = "Nodo_edit1"
        Me.Nodo_edit1.SelectedItem = Nothing
        Me.Nodo_edit1.SelectedValue = Nothing
        Me.Nodo_edit1.Size = New System.Drawing.Size(22, 22)
        Me.Nodo_edit1.TabIndex = 821
        '
        'Dato_L_Edit1
        '
        Me.Dato_L_Edit1.AccessibleRole = System.Windows.Forms.AccessibleRole.Sound
        Me.Dato_L_Edit1.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Dato_L_Edit1.ArrowColor = System.Drawing.Color.Black
        Me.Dato_L_Edit1.BindedControl = Nothing
        Me.Dato_L_Edit1.BorderStyle = MTGCComboBox.TipiBordi.Fixed3D
        Me.Dato_L_Edit1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Dato_L_Edit1.ColumnNum = 2
        Me.Dato_L_Edit1.ColumnWidth = "80; 110"
        Me.Dato_L_Edit1.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Dato_L_Edit1.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Dato_L_Edit1.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Dato_L_Edit1.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Dato_L_Edit1.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Dato_L_Edit1.DisplayMember = "Text"
        Me.Dato_L_Edit1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Dato_L_Edit1.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Dato_L_Edit1.DropDownForeColor = System.Drawing.Color.Black
        Me.Dato_L_Edit1.DropDownStyle = MTGCComboBox.CustomDropDownStyle.DropDown
        Me.Dato_L_Edit1.DropDownWidth = 210
        Me.Dato_L_Edit1.Enabled = False
        Me.Dato_L_Edit1.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.Dato_L_Edit1.GridLineColor = System.Drawing.Color.LightGray
        Me.Dato_L_Edit1.GridLineHorizontal = False
        Me.Dato_L_Edit1.GridLineVertical = False
        Me.Dato_L_Edit1.LoadingType = MTGCComboBox.CaricamentoCombo.ComboBoxItem
        Me.Dato_L_Edit1.Location = New System.Drawing.Point(252, 87)
        Me.Dato_L_Edit1.ManagingFastMouseMoving = True
        Me.Dato_L_Edit1.ManagingFastMouseMovingInterval = 30
        Me.Dato_L_Edit1.Name = "Dato_L_Edit1"
        Me.Dato_L_Edit1.SelectedItem = Nothing
        Me.Dato_L_Edit1.SelectedValue = Nothing
        Me.Dato_L_Edit1.Size = New System.Drawing.Size(22, 22)
        Me.Dato_L_Edit1.TabIndex = 820
        '
        'Text_nodo_1
        '
        Me.Text_nodo_1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_nodo_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_nodo_1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Text_nodo_1.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Text_nodo_1.Location = New System.Drawing.Point(131, 15)
        Me.Text_nodo_1.Name = "Text_nodo_1"
        Me.Text_nodo_1.ReadOnly = True
        Me.Text_nodo_1.Size = New System.Drawing.Size(111, 15)
        Me.Text_nodo_1.TabIndex = 822
        Me.Text_nodo_1.Text = "-"
        Me.Text_nodo_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Dato_H_Edit1
        '
        Me.Dato_H_Edit1.AccessibleRole = System.Windows.Forms.AccessibleRole.Sound
        Me.Dato_H_Edit1.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Dato_H_Edit1.ArrowColor = System.Drawing.Color.Black
        Me.Dato_H_Edit1.BindedControl = Nothing
        Me.Dato_H_Edit1.BorderStyle = MTGCComboBox.TipiBordi.Fixed3D
        Me.Dato_H_Edit1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Dato_H_Edit1.ColumnNum = 3
        Me.Dato_H_Edit1.ColumnWidth = "80;20; 110"
        Me.Dato_H_Edit1.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Dato_H_Edit1.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Dato_H_Edit1.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Dato_H_Edit1.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Dato_H_Edit1.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Dato_H_Edit1.DisplayMember = "Text"
        Me.Dato_H_Edit1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Dato_H_Edit1.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Dato_H_Edit1.DropDownForeColor = System.Drawing.Color.Black
        Me.Dato_H_Edit1.DropDownStyle = MTGCComboBox.CustomDropDownStyle.DropDown
        Me.Dato_H_Edit1.DropDownWidth = 350
        Me.Dato_H_Edit1.Enabled = False
        Me.Dato_H_Edit1.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.Dato_H_Edit1.GridLineColor = System.Drawing.Color.LightGray
        Me.Dato_H_Edit1.GridLineHorizontal = False
        Me.Dato_H_Edit1.GridLineVertical = False
        Me.Dato_H_Edit1.LoadingType = MTGCComboBox.CaricamentoCombo.ComboBoxItem
        Me.Dato_H_Edit1.Location = New System.Drawing.Point(252, 62)
        Me.Dato_H_Edit1.ManagingFastMouseMoving = True
        Me.Dato_H_Edit1.ManagingFastMouseMovingInterval = 30
        Me.Dato_H_Edit1.Name = "Dato_H_Edit1"
        Me.Dato_H_Edit1.SelectedItem = Nothing
        Me.Dato_H_Edit1.SelectedValue = Nothing
        Me.Dato_H_Edit1.Size = New System.Drawing.Size(22, 22)
        Me.Dato_H_Edit1.TabIndex = 819
        '
        'Text_perif_1
        '
        Me.Text_perif_1.BackColor = System.Drawing.Color.Aquamarine
        Me.Text_perif_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_perif_1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Text_perif_1.ForeColor = System.Drawing.Color.DimGray
        Me.Text_perif_1.Location = New System.Drawing.Point(72, 39)
        Me.Text_perif_1.Name = "Text_perif_1"
        Me.Text_perif_1.ReadOnly = True
        Me.Text_perif_1.Size = New System.Drawing.Size(170, 15)
        Me.Text_perif_1.TabIndex = 823
        Me.Text_perif_1.Tag = ""
        Me.Text_perif_1.Text = "-"
        Me.Text_perif_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Periferica_Edit1
        '
        Me.Periferica_Edit1.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Periferica_Edit1.ArrowColor = System.Drawing.Color.Black
        Me.Periferica_Edit1.BindedControl = Nothing
        Me.Periferica_Edit1.BorderStyle = MTGCComboBox.TipiBordi.Fixed3D
        Me.Periferica_Edit1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Periferica_Edit1.ColumnNum = 3
        Me.Periferica_Edit1.ColumnWidth = "40; 100; 90"
        Me.Periferica_Edit1.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Periferica_Edit1.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Periferica_Edit1.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Periferica_Edit1.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Periferica_Edit1.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Periferica_Edit1.DisplayMember = "Text"
        Me.Periferica_Edit1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Periferica_Edit1.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Periferica_Edit1.DropDownForeColor = System.Drawing.Color.Black
        Me.Periferica_Edit1.DropDownStyle = MTGCComboBox.CustomDropDownStyle.DropDown
        Me.Periferica_Edit1.DropDownWidth = 400
        Me.Periferica_Edit1.Enabled = False
        Me.Periferica_Edit1.Font = New System.Drawing.Font("Century Gothic", 8.25!)
        Me.Periferica_Edit1.GridLineColor = System.Drawing.Color.LightGray
        Me.Periferica_Edit1.GridLineHorizontal = False
        Me.Periferica_Edit1.GridLineVertical = False
        Me.Periferica_Edit1.LoadingType = MTGCComboBox.CaricamentoCombo.ComboBoxItem
        Me.Periferica_Edit1.Location = New System.Drawing.Point(252, 36)
        Me.Periferica_Edit1.ManagingFastMouseMoving = True
        Me.Periferica_Edit1.ManagingFastMouseMovingInterval = 30
        Me.Periferica_Edit1.Name = "Periferica_Edit1"
        Me.Periferica_Edit1.SelectedItem = Nothing
        Me.Periferica_Edit1.SelectedValue = Nothing
        Me.Periferica_Edit1.Size = New System.Drawing.Size(22, 22)
        Me.Periferica_Edit1.TabIndex = 818
        '
        'GroupBox_OraMaster
        '
        Me.GroupBox_OraMaster.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox_OraMaster.Controls.Add(Me.Button_ora_day_master)
        Me.GroupBox_OraMaster.Controls.Add(Me.Leggi_orario_master)
        Me.GroupBox_OraMaster.Controls.Add(Me.Data_Master)
        Me.GroupBox_OraMaster.Controls.Add(Me.Ora_Master)
        Me.GroupBox_OraMaster.Controls.Add(Me.Scegli_Settimana_Master)
        Me.GroupBox_OraMaster.Controls.Add(Me.Settimana_master)
        Me.GroupBox_OraMaster.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_OraMaster.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox_OraMaster.Location = New System.Drawing.Point(25, 457)
        Me.GroupBox_OraMaster.Name = "GroupBox_OraMaster"
        Me.GroupBox_OraMaster.Size = New System.Drawing.Size(293, 82)
        Me.GroupBox_OraMaster.TabIndex = 798
        Me.GroupBox_OraMaster.TabStop = False
        Me.GroupBox_OraMaster.Text = "Set Orario"
        '
        'Button_ora_day_master
        '
        Me.Button_ora_day_master.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button_ora_day_master.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_ora_day_master.Image = My.Resources.Resources.S_OROLOGIO
        Me.Button_ora_day_master.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_ora_day_master.Location = New System.Drawing.Point(180, 43)
        Me.Button_ora_day_master.Name = "Button_ora_day_master"
        Me.Button_ora_day_master.Size = New System.Drawing.Size(94, 30)
        Me.Button_ora_day_master.TabIndex = 798
        Me.Button_ora_day_master.Text = "Oggi"
        Me.Button_ora_day_master.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_ora_day_master.UseVisualStyleBackColor = False
        '
        'Leggi_orario_master
        '
        Me.Leggi_orario_master.Image = My.Resources.Resources.S_OROLOGIO
        Me.Leggi_orario_master.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Leggi_orario_master.Location = New System.Drawing.Point(180, 10)
        Me.Leggi_orario_master.Name = "Leggi_orario_master"
        Me.Leggi_orario_master.Size = New System.Drawing.Size(94, 30)
        Me.Leggi_orario_master.TabIndex = 797
        Me.Leggi_orario_master.Text = "Time"
        Me.Leggi_orario_master.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Leggi_orario_master.UseVisualStyleBackColor = True
        '
        'Data_Master
        '
        Me.Data_Master.BackColor = System.Drawing.Color.Silver
        Me.Data_Master.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Data_Master.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data_Master.Location = New System.Drawing.Point(19, 19)
        Me.Data_Master.Mask = "00/00/0000"
        Me.Data_Master.Name = "Data_Master"
        Me.Data_Master.Size = New System.Drawing.Size(89, 14)
        Me.Data_Master.TabIndex = 555
        Me.Data_Master.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Data_Master.ValidatingType = GetType(Date)
        '
        'Ora_Master
        '
        Me.Ora_Master.BackColor = System.Drawing.Color.Silver
        Me.Ora_Master.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ora_Master.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ora_Master.Location = New System.Drawing.Point(19, 39)
        Me.Ora_Master.Mask = "00:00"
        Me.Ora_Master.Name = "Ora_Master"
        Me.Ora_Master.Size = New System.Drawing.Size(89, 14)
        Me.Ora_Master.TabIndex = 554
        Me.Ora_Master.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Ora_Master.ValidatingType = GetType(Date)
        '
        'Scegli_Settimana_Master
        '
        Me.Scegli_Settimana_Master.DisplayMember = "Nodo"
        Me.Scegli_Settimana_Master.DropDownWidth = 100
        Me.Scegli_Settimana_Master.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Scegli_Settimana_Master.FormattingEnabled = True
        Me.Scegli_Settimana_Master.ItemHeight = 15
        Me.Scegli_Settimana_Master.Items.AddRange(New Object() {"Lunedi", "Martedi", "Mercoledi", "Giovedi", "Venerdi", "Sabato", "Domenica"})
        Me.Scegli_Settimana_Master.Location = New System.Drawing.Point(120, 50)
        Me.Scegli_Settimana_Master.MaxDropDownItems = 7
        Me.Scegli_Settimana_Master.Name = "Scegli_Settimana_Master"
        Me.Scegli_Settimana_Master.Size = New System.Drawing.Size(19, 23)
        Me.Scegli_Settimana_Master.TabIndex = 251
        Me.Scegli_Settimana_Master.ValueMember = "Nodo"
        '
        'Settimana_master
        '
        Me.Settimana_master.BackColor = System.Drawing.Color.Gray
        Me.Settimana_master.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Settimana_master.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Settimana_master.ForeColor = System.Drawing.Color.Black
        Me.Settimana_master.Location = New System.Drawing.Point(20, 58)
        Me.Settimana_master.Name = "Settimana_master"
        Me.Settimana_master.Size = New System.Drawing.Size(89, 14)
        Me.Settimana_master.TabIndex = 552
        Me.Settimana_master.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_nem_sede
        '
        Me.TextBox_nem_sede.BackColor = System.Drawing.Color.Red
        Me.TextBox_nem_sede.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_nem_sede.ForeColor = System.Drawing.Color.White
        Me.TextBox_nem_sede.Location = New System.Drawing.Point(585, 485)
        Me.TextBox_nem_sede.MaxLength = 2000
        Me.TextBox_nem_sede.Name = "TextBox_nem_sede"
        Me.TextBox_nem_sede.ReadOnly = True
        Me.TextBox_nem_sede.Size = New System.Drawing.Size(22, 22)
        Me.TextBox_nem_sede.TabIndex = 809
        Me.TextBox_nem_sede.Text = "--"
        Me.TextBox_nem_sede.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Navy
        Me.Label48.Location = New System.Drawing.Point(357, 488)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(76, 16)
        Me.Label48.TabIndex = 808
        Me.Label48.Text = "Sede Master"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Text_sede_master
        '
        Me.Text_sede_master.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Text_sede_master.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Text_sede_master.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text_sede_master.ForeColor = System.Drawing.Color.DarkBlue
        Me.Text_sede_master.Location = New System.Drawing.Point(440, 489)
        Me.Text_sede_master.MaxLength = 30
        Me.Text_sede_master.Name = "Text_sede_master"
        Me.Text_sede_master.Size = New System.Drawing.Size(130, 15)
        Me.Text_sede_master.TabIndex = 807
        Me.Text_sede_master.Text = "-"
        Me.Text_sede_master.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage7.Controls.Add(Me.Lista_storico)
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(661, 551)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Archivio"
        '
        'Panel_Parametri
        '
        Me.Panel_Parametri.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel_Parametri.Controls.Add(Me.Button_salva_set)
        Me.Panel_Parametri.Controls.Add(Me.Nodi_Abilitati_tx)
        Me.Panel_Parametri.Controls.Add(Me.Nodi_Abilitati_rx)
        Me.Panel_Parametri.Controls.Add(Me.Label_app_tx_rx)
        Me.Panel_Parametri.Controls.Add(Me.Button_esci_parametri)
        Me.Panel_Parametri.Controls.Add(Me.TabControl_SET)
        Me.Panel_Parametri.Controls.Add(Me.Ricevi_Dati)
        Me.Panel_Parametri.Controls.Add(Me.Invia_Dati)
        Me.Panel_Parametri.Controls.Add(Me.Barra_par)
        Me.Panel_Parametri.Location = New System.Drawing.Point(391, 41)
        Me.Panel_Parametri.Name = "Panel_Parametri"
        Me.Panel_Parametri.Size = New System.Drawing.Size(692, 654)
        Me.Panel_Parametri.TabIndex = 810
        '
        'Button_salva_set
        '
        Me.Button_salva_set.BackColor = System.Drawing.Color.Transparent
        Me.Button_salva_set.BackgroundImage = My.Resources.Resources.FloppyDisk
        Me.Button_salva_set.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_salva_set.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_salva_set.Location = New System.Drawing.Point(565, 608)
        Me.Button_salva_set.Name = "Button_salva_set"
        Me.Button_salva_set.Size = New System.Drawing.Size(30, 30)
        Me.Button_salva_set.TabIndex = 760
        Me.Button_salva_set.UseVisualStyleBackColor = False
        '
        'Nodi_Abilitati_tx
        '
        Me.Nodi_Abilitati_tx.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Nodi_Abilitati_tx.ArrowColor = System.Drawing.Color.Black
        Me.Nodi_Abilitati_tx.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Nodi_Abilitati_tx.BindedControl = CType(resources.GetObject("Nodi_Abilitati_tx.BindedControl"), MTGCComboBox.ControlloAssociato)
        Me.Nodi_Abilitati_tx.BorderStyle = MTGCComboBox.TipiBordi.Fixed3D
        Me.Nodi_Abilitati_tx.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Nodi_Abilitati_tx.ColumnNum = 2
        Me.Nodi_Abilitati_tx.ColumnWidth = "100;50"
        Me.Nodi_Abilitati_tx.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Nodi_Abilitati_tx.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Nodi_Abilitati_tx.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Nodi_Abilitati_tx.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Nodi_Abilitati_tx.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Nodi_Abilitati_tx.DisplayMember = "Text"
        Me.Nodi_Abilitati_tx.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Nodi_Abilitati_tx.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Nodi_Abilitati_tx.DropDownForeColor = System.Drawing.Color.Black
        Me.Nodi_Abilitati_tx.DropDownStyle = MTGCComboBox.CustomDropDownStyle.DropDownList
        Me.Nodi_Abilitati_tx.DropDownWidth = 220
        Me.Nodi_Abilitati_tx.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nodi_Abilitati_tx.GridLineColor = System.Drawing.Color.LightGray
        Me.Nodi_Abilitati_tx.GridLineHorizontal = False
        Me.Nodi_Abilitati_tx.GridLineVertical = False
        Me.Nodi_Abilitati_tx.LoadingType = MTGCComboBox.CaricamentoCombo.ComboBoxItem
        Me.Nodi_Abilitati_tx.Location = New System.Drawing.Point(464, 610)
        Me.Nodi_Abilitati_tx.ManagingFastMouseMoving = True
        Me.Nodi_Abilitati_tx.ManagingFastMouseMovingInterval = 30
        Me.Nodi_Abilitati_tx.Name = "Nodi_Abilitati_tx"
        Me.Nodi_Abilitati_tx.SelectedItem = Nothing
        Me.Nodi_Abilitati_tx.SelectedValue = Nothing
        Me.Nodi_Abilitati_tx.Size = New System.Drawing.Size(23, 22)
        Me.Nodi_Abilitati_tx.TabIndex = 811
        '
        'Nodi_Abilitati_rx
        '
        Me.Nodi_Abilitati_rx.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Nodi_Abilitati_rx.ArrowColor = System.Drawing.Color.Black
        Me.Nodi_Abilitati_rx.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Nodi_Abilitati_rx.BindedControl = CType(resources.GetObject("Nodi_Abilitati_rx.BindedControl"), MTGCComboBox.ControlloAssociato)
        Me.Nodi_Abilitati_rx.BorderStyle = MTGCComboBox.TipiBordi.Fixed3D
        Me.Nodi_Abilitati_rx.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Nodi_Abilitati_rx.ColumnNum = 2
        Me.Nodi_Abilitati_rx.ColumnWidth = "100;50"
        Me.Nodi_Abilitati_rx.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Nodi_Abilitati_rx.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Nodi_Abilitati_rx.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Nodi_Abilitati_rx.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Nodi_Abilitati_rx.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.Nodi_Abilitati_rx.DisplayMember = "Text"
        Me.Nodi_Abilitati_rx.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Nodi_Abilitati_rx.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Nodi_Abilitati_rx.DropDownForeColor = System.Drawing.Color.Black
        Me.Nodi_Abilitati_rx.DropDownStyle = MTGCComboBox.CustomDropDownStyle.DropDownList
        Me.Nodi_Abilitati_rx.DropDownWidth = 220
        Me.Nodi_Abilitati_rx.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nodi_Abilitati_rx.GridLineColor = System.Drawing.Color.LightGray
        Me.Nodi_Abilitati_rx.GridLineHorizontal = False
        Me.Nodi_Abilitati_rx.GridLineVertical = False
        Me.Nodi_Abilitati_rx.LoadingType = MTGCComboBox.CaricamentoCombo.ComboBoxItem
        Me.Nodi_Abilitati_rx.Location = New System.Drawing.Point(490, 610)
        Me.Nodi_Abilitati_rx.ManagingFastMouseMoving = True
        Me.Nodi_Abilitati_rx.ManagingFastMouseMovingInterval = 30
        Me.Nodi_Abilitati_rx.Name = "Nodi_Abilitati_rx"
        Me.Nodi_Abilitati_rx.SelectedItem = Nothing
        Me.Nodi_Abilitati_rx.SelectedValue = Nothing
        Me.Nodi_Abilitati_rx.Size = New System.Drawing.Size(22, 22)
        Me.Nodi_Abilitati_rx.TabIndex = 810
        '
        'Label_app_tx_rx
        '
        Me.Label_app_tx_rx.AutoSize = True
        Me.Label_app_tx_rx.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_app_tx_rx.ForeColor = System.Drawing.Color.Red
        Me.Label_app_tx_rx.Location = New System.Drawing.Point(22, 613)
        Me.Label_app_tx_rx.Name = "Label_app_tx_rx"
        Me.Label_app_tx_rx.Size = New System.Drawing.Size(79, 16)
        Me.Label_app_tx_rx.TabIndex = 812
        Me.Label_app_tx_rx.Text = "RICEVI DATI "
        Me.Label_app_tx_rx.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button_Nuovo_Nodo
        '
        Me.Button_Nuovo_Nodo.BackgroundImage = My.Resources.Resources.Scenario_Tecnico
        Me.Button_Nuovo_Nodo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_Nuovo_Nodo.Location = New System.Drawing.Point(1198, 619)
        Me.Button_Nuovo_Nodo.Name = "Button_Nuovo_Nodo"
        Me.Button_Nuovo_Nodo.Size = New System.Drawing.Size(50, 50)
        Me.Button_Nuovo_Nodo.TabIndex = 811
        Me.Button_Nuovo_Nodo.UseVisualStyleBackColor = True
        '
        'Etichetta_Nuovo_Nodo
        '
        Me.Etichetta_Nuovo_Nodo.AutoSize = True
        Me.Etichetta_Nuovo_Nodo.BackColor = System.Drawing.Color.Transparent
        Me.Etichetta_Nuovo_Nodo.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Etichetta_Nuovo_Nodo.ForeColor = System.Drawing.Color.Navy
        Me.Etichetta_Nuovo_Nodo.Location = New System.Drawing.Point(1204, 671)
        Me.Etichetta_Nuovo_Nodo.Name = "Etichetta_Nuovo_Nodo"
        Me.Etichetta_Nuovo_Nodo.Size = New System.Drawing.Size(43, 13)
        Me.Etichetta_Nuovo_Nodo.TabIndex = 812
        Me.Etichetta_Nuovo_Nodo.Text = "N/Nodo"
        '
        'Panel_Allarm_room
        '
        Me.Panel_Allarm_room.BackColor = System.Drawing.Color.Red
        Me.Panel_Allarm_room.Controls.Add(Me.Testo_allarme_nodo)
        Me.Panel_Allarm_room.Controls.Add(Me.Testo_allarme_tipo)
        Me.Panel_Allarm_room.Location = New System.Drawing.Point(32, 337)
        Me.Panel_Allarm_room.Name = "Panel_Allarm_room"
        Me.Panel_Allarm_room.Size = New System.Drawing.Size(336, 48)
        Me.Panel_Allarm_room.TabIndex = 816
        '
        'Panel_Progetto
        '
        Me.Panel_Progetto.BackColor = System.Drawing.Color.Gray
        Me.Panel_Progetto.Controls.Add(Me.Button_esci_proget)
        Me.Panel_Progetto.Controls.Add(Me.Button_File)
        Me.Panel_Progetto.Controls.Add(Me.Label290)
        Me.Panel_Progetto.Controls.Add(Me.Label291)
        Me.Panel_Progetto.Controls.Add(Me.Label292)
        Me.Panel_Progetto.Controls.Add(Me.Data_proget)
        Me.Panel_Progetto.Controls.Add(Me.Utente_proget)
        Me.Panel_Progetto.Controls.Add(Me.Applicazione_proget)
        Me.Panel_Progetto.Location = New System.Drawing.Point(162, 439)
        Me.Panel_Progetto.Name = "Panel_Progetto"
        Me.Panel_Progetto.Size = New System.Drawing.Size(206, 145)
        Me.Panel_Progetto.TabIndex = 817
        Me.Panel_Progetto.Visible = False
        '
        'Button_esci_proget
        '
        Me.Button_esci_proget.BackColor = System.Drawing.Color.Gray
        Me.Button_esci_proget.BackgroundImage = My.Resources.Resources.EsciN
        Me.Button_esci_proget.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_esci_proget.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_esci_proget.ForeColor = System.Drawing.Color.Gray
        Me.Button_esci_proget.Location = New System.Drawing.Point(184, 6)
        Me.Button_esci_proget.Name = "Button_esci_proget"
        Me.Button_esci_proget.Size = New System.Drawing.Size(16, 16)
        Me.Button_esci_proget.TabIndex = 801
        Me.Button_esci_proget.UseVisualStyleBackColor = False
        '
        'Button_File
        '
        Me.Button_File.BackColor = System.Drawing.Color.Gray
        Me.Button_File.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_File.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_File.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_File.ForeColor = System.Drawing.Color.Gray
        Me.Button_File.Image = My.Resources.Resources.Filerx
        Me.Button_File.Location = New System.Drawing.Point(11, 112)
        Me.Button_File.Name = "Button_File"
        Me.Button_File.Size = New System.Drawing.Size(28, 25)
        Me.Button_File.TabIndex = 800
        Me.Button_File.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_File.UseVisualStyleBackColor = False
        '
        'Label290
        '
        Me.Label290.AutoSize = True
        Me.Label290.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label290.ForeColor = System.Drawing.Color.White
        Me.Label290.Location = New System.Drawing.Point(11, 78)
        Me.Label290.Name = "Label290"
        Me.Label290.Size = New System.Drawing.Size(68, 15)
        Me.Label290.TabIndex = 799
        Me.Label290.Text = "Applicativo"
        '
        'Label291
        '
        Me.Label291.AutoSize = True
        Me.Label291.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label291.ForeColor = System.Drawing.Color.White
        Me.Label291.Location = New System.Drawing.Point(38, 61)
        Me.Label291.Name = "Label291"
        Me.Label291.Size = New System.Drawing.Size(41, 15)
        Me.Label291.TabIndex = 798
        Me.Label291.Text = "Utente"
        '
        'Label292
        '
        Me.Label292.AutoSize = True
        Me.Label292.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label292.ForeColor = System.Drawing.Color.White
        Me.Label292.Location = New System.Drawing.Point(47, 41)
        Me.Label292.Name = "Label292"
        Me.Label292.Size = New System.Drawing.Size(32, 15)
        Me.Label292.TabIndex = 797
        Me.Label292.Text = "Data"
        '
        'Data_proget
        '
        Me.Data_proget.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Data_proget.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Data_proget.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data_proget.ForeColor = System.Drawing.Color.MediumBlue
        Me.Data_proget.Location = New System.Drawing.Point(81, 41)
        Me.Data_proget.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.Data_proget.Mask = "00/00/0000"
        Me.Data_proget.Name = "Data_proget"
        Me.Data_proget.ReadOnly = True
        Me.Data_proget.Size = New System.Drawing.Size(110, 14)
        Me.Data_proget.TabIndex = 794
        Me.Data_proget.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Data_proget.ValidatingType = GetType(Date)
        '
        'Utente_proget
        '
        Me.Utente_proget.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Utente_proget.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Utente_proget.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Utente_proget.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Utente_proget.Location = New System.Drawing.Point(81, 60)
        Me.Utente_proget.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.Utente_proget.Name = "Utente_proget"
        Me.Utente_proget.Size = New System.Drawing.Size(110, 14)
        Me.Utente_proget.TabIndex = 796
        Me.Utente_proget.Text = "file"
        Me.Utente_proget.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Applicazione_proget
        '
        Me.Applicazione_proget.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Applicazione_proget.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Applicazione_proget.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Applicazione_proget.ForeColor = System.Drawing.Color.Green
        Me.Applicazione_proget.Location = New System.Drawing.Point(81, 80)
        Me.Applicazione_proget.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.Applicazione_proget.Name = "Applicazione_proget"
        Me.Applicazione_proget.Size = New System.Drawing.Size(110, 14)
        Me.Applicazione_proget.TabIndex = 795
        Me.Applicazione_proget.Text = "Tipo"
        Me.Applicazione_proget.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Master_sede_1
        '
        Me.Master_sede_1.BackgroundImage = My.Resources.Resources.S_MASTER
        Me.Master_sede_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Master_sede_1.Location = New System.Drawing.Point(32, 620)
        Me.Master_sede_1.Name = "Master_sede_1"
        Me.Master_sede_1.Size = New System.Drawing.Size(50, 50)
        Me.Master_sede_1.TabIndex = 818
        Me.Master_sede_1.UseVisualStyleBackColor = True
        '
        'Label_master_1
        '
        Me.Label_master_1.AutoSize = True
        Me.Label_master_1.BackColor = System.Drawing.Color.Transparent
        Me.Label_master_1.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_master_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_master_1.Location = New System.Drawing.Point(40, 674)
        Me.Label_master_1.Name = "Label_master_1"
        Me.Label_master_1.Size = New System.Drawing.Size(37, 13)
        Me.Label_master_1.TabIndex = 819
        Me.Label_master_1.Text = "Master"
        '
        'Label_master_3
        '
        Me.Label_master_3.AutoSize = True
        Me.Label_master_3.BackColor = System.Drawing.Color.Transparent
        Me.Label_master_3.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_master_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label_master_3.Location = New System.Drawing.Point(184, 674)
    End Sub
End Class
