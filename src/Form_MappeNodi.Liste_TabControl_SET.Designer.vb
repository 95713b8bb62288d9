Partial Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_MappeNodi))
        Dim DataGridViewCellStyle181 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle182 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle183 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle184 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle185 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle186 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle187 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle188 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle189 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle190 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle191 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle192 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle193 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle194 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle195 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle196 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle197 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle198 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle199 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle200 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Venerdi_accessi_pausa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Venerdi_accessi_pausa.ValidatingType = GetType(Date)
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(162, 254)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(62, 16)
        Me.Label29.TabIndex = 23
        Me.Label29.Text = "Mercoledi"
        Me.Martedi_accessi_pausa.Location = New System.Drawing.Point(287, 226)
        Me.Martedi_accessi_pausa.Mask = "00:00"
        Me.Martedi_accessi_pausa.Name = "Martedi_accessi_pausa"
        Me.Martedi_accessi_pausa.ReadOnly = True
        Me.Martedi_accessi_pausa.Size = New System.Drawing.Size(45, 21)
        Me.Martedi_accessi_pausa.TabIndex = 235
        Me.Martedi_accessi_pausa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Martedi_accessi_pausa.ValidatingType = GetType(Date)
        Me.Domenica_accessi_pausa.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Domenica_accessi_pausa.Location = New System.Drawing.Point(287, 345)
        Me.Domenica_accessi_pausa.Mask = "00:00"
        Me.Domenica_accessi_pausa.Name = "Domenica_accessi_pausa"
        Me.Domenica_accessi_pausa.ReadOnly = True
        Me.Domenica_accessi_pausa.Size = New System.Drawing.Size(45, 21)
        Me.Domenica_accessi_pausa.TabIndex = 255
        Me.Domenica_accessi_pausa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Domenica_accessi_pausa.ValidatingType = GetType(Date)
        Me.Venerdi_accessi_rientro.Location = New System.Drawing.Point(368, 298)
        Me.Venerdi_accessi_rientro.Mask = "00:00"
        Me.Venerdi_accessi_rientro.Name = "Venerdi_accessi_rientro"
        Me.Venerdi_accessi_rientro.ReadOnly = True
        Me.Venerdi_accessi_rientro.Size = New System.Drawing.Size(45, 21)
        Me.Venerdi_accessi_rientro.TabIndex = 248
        Me.Venerdi_accessi_rientro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Venerdi_accessi_rientro.ValidatingType = GetType(Date)
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(173, 229)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(51, 16)
        Me.Label30.TabIndex = 22
        Me.Label30.Text = "Martedi"
        Me.Martedi_accessi_entrata.Location = New System.Drawing.Point(233, 226)
        Me.Martedi_accessi_entrata.Mask = "00:00"
        Me.Martedi_accessi_entrata.Name = "Martedi_accessi_entrata"
        Me.Martedi_accessi_entrata.ReadOnly = True
        Me.Martedi_accessi_entrata.Size = New System.Drawing.Size(45, 21)
        Me.Martedi_accessi_entrata.TabIndex = 234
        Me.Martedi_accessi_entrata.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Martedi_accessi_entrata.ValidatingType = GetType(Date)
        Me.Sabato_accessi_uscita.Location = New System.Drawing.Point(420, 322)
        Me.Sabato_accessi_uscita.Mask = "00:00"
        Me.Sabato_accessi_uscita.Name = "Sabato_accessi_uscita"
        Me.Sabato_accessi_uscita.ReadOnly = True
        Me.Sabato_accessi_uscita.Size = New System.Drawing.Size(45, 21)
        Me.Sabato_accessi_uscita.TabIndex = 253
        Me.Sabato_accessi_uscita.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sabato_accessi_uscita.ValidatingType = GetType(Date)
        Me.Venerdi_accessi_uscita.Location = New System.Drawing.Point(420, 298)
        Me.Venerdi_accessi_uscita.Mask = "00:00"
        Me.Venerdi_accessi_uscita.Name = "Venerdi_accessi_uscita"
        Me.Venerdi_accessi_uscita.ReadOnly = True
        Me.Venerdi_accessi_uscita.Size = New System.Drawing.Size(45, 21)
        Me.Venerdi_accessi_uscita.TabIndex = 249
        Me.Venerdi_accessi_uscita.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Venerdi_accessi_uscita.ValidatingType = GetType(Date)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(179, 203)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 16)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Lunedi"
        Me.Lunedi_accessi_uscita.Location = New System.Drawing.Point(420, 202)
        Me.Lunedi_accessi_uscita.Mask = "00:00"
        Me.Lunedi_accessi_uscita.Name = "Lunedi_accessi_uscita"
        Me.Lunedi_accessi_uscita.ReadOnly = True
        Me.Lunedi_accessi_uscita.Size = New System.Drawing.Size(45, 21)
        Me.Lunedi_accessi_uscita.TabIndex = 233
        Me.Lunedi_accessi_uscita.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Lunedi_accessi_uscita.ValidatingType = GetType(Date)
        Me.Sabato_accessi_rientro.Location = New System.Drawing.Point(368, 322)
        Me.Sabato_accessi_rientro.Mask = "00:00"
        Me.Sabato_accessi_rientro.Name = "Sabato_accessi_rientro"
        Me.Sabato_accessi_rientro.ReadOnly = True
        Me.Sabato_accessi_rientro.Size = New System.Drawing.Size(45, 21)
        Me.Sabato_accessi_rientro.TabIndex = 252
        Me.Sabato_accessi_rientro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sabato_accessi_rientro.ValidatingType = GetType(Date)
        Me.Sabato_accessi_entrata.Location = New System.Drawing.Point(233, 322)
        Me.Sabato_accessi_entrata.Mask = "00:00"
        Me.Sabato_accessi_entrata.Name = "Sabato_accessi_entrata"
        Me.Sabato_accessi_entrata.ReadOnly = True
        Me.Sabato_accessi_entrata.Size = New System.Drawing.Size(45, 21)
        Me.Sabato_accessi_entrata.TabIndex = 250
        Me.Sabato_accessi_entrata.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sabato_accessi_entrata.ValidatingType = GetType(Date)
        Me.Lunedi_accessi_pausa.Location = New System.Drawing.Point(287, 202)
        Me.Lunedi_accessi_pausa.Mask = "00:00"
        Me.Lunedi_accessi_pausa.Name = "Lunedi_accessi_pausa"
        Me.Lunedi_accessi_pausa.ReadOnly = True
        Me.Lunedi_accessi_pausa.Size = New System.Drawing.Size(45, 21)
        Me.Lunedi_accessi_pausa.TabIndex = 231
        Me.Lunedi_accessi_pausa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Lunedi_accessi_pausa.ValidatingType = GetType(Date)
        Me.Lunedi_accessi_rientro.Location = New System.Drawing.Point(368, 202)
        Me.Lunedi_accessi_rientro.Mask = "00:00"
        Me.Lunedi_accessi_rientro.Name = "Lunedi_accessi_rientro"
        Me.Lunedi_accessi_rientro.ReadOnly = True
        Me.Lunedi_accessi_rientro.Size = New System.Drawing.Size(45, 21)
        Me.Lunedi_accessi_rientro.TabIndex = 232
        Me.Lunedi_accessi_rientro.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Lunedi_accessi_rientro.ValidatingType = GetType(Date)
        Me.Sabato_accessi_pausa.Location = New System.Drawing.Point(287, 322)
        Me.Sabato_accessi_pausa.Mask = "00:00"
        Me.Sabato_accessi_pausa.Name = "Sabato_accessi_pausa"
        Me.Sabato_accessi_pausa.ReadOnly = True
        Me.Sabato_accessi_pausa.Size = New System.Drawing.Size(45, 21)
        Me.Sabato_accessi_pausa.TabIndex = 251
        Me.Sabato_accessi_pausa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sabato_accessi_pausa.ValidatingType = GetType(Date)
        Me.Lista_storico.AllowUserToAddRows = False
        Me.Lista_storico.AllowUserToDeleteRows = False
        Me.Lista_storico.AllowUserToResizeColumns = False
        Me.Lista_storico.AllowUserToResizeRows = False
        DataGridViewCellStyle181.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle181.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle181.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle181.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle181.SelectionForeColor = System.Drawing.Color.Blue
        Me.Lista_storico.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle181
        Me.Lista_storico.BackgroundColor = System.Drawing.Color.LightGray
        Me.Lista_storico.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Lista_storico.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.Lista_storico.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle182.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle182.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle182.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle182.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle182.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle182.SelectionForeColor = System.Drawing.Color.MediumBlue
        DataGridViewCellStyle182.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lista_storico.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle182
        Me.Lista_storico.ColumnHeadersHeight = 30
        Me.Lista_storico.ColumnHeadersVisible = False
        DataGridViewCellStyle183.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle183.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle183.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle183.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle183.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle183.SelectionForeColor = System.Drawing.Color.MediumBlue
        DataGridViewCellStyle183.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Lista_storico.DefaultCellStyle = DataGridViewCellStyle183
        Me.Lista_storico.GridColor = System.Drawing.SystemColors.ButtonShadow
        Me.Lista_storico.Location = New System.Drawing.Point(8, 9)
        Me.Lista_storico.Name = "Lista_storico"
        Me.Lista_storico.ReadOnly = True
        Me.Lista_storico.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle184.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle184.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle184.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle184.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle184.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle184.SelectionForeColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle184.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lista_storico.RowHeadersDefaultCellStyle = DataGridViewCellStyle184
        Me.Lista_storico.RowHeadersVisible = False
        Me.Lista_storico.RowHeadersWidth = 10
        Me.Lista_storico.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Lista_storico.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Lista_storico.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Lista_storico.ShowCellToolTips = False
        Me.Lista_storico.Size = New System.Drawing.Size(644, 532)
        Me.Lista_storico.TabIndex = 788
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label11.Location = New System.Drawing.Point(512, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 13)
        Me.Label11.TabIndex = 782
        Me.Label11.Text = "Campo servizio profilo"
        Me.Label11.Visible = False
        Me.Profilo_Letto.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Profilo_Letto.ArrowColor = System.Drawing.Color.Black
        CType(Me.Profilo_Letto, System.Windows.Forms.ComboBox).BackColor = System.Drawing.Color.Gainsboro
        Me.Profilo_Letto.BindedControl = CType(resources.GetObject("Profilo_Letto.BindedControl"), MTGCComboBox.ControlloAssociato)
        Me.Profilo_Letto.BorderStyle = MTGCComboBox.TipiBordi.Normale
        Me.Profilo_Letto.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.Profilo_Letto.ColumnNum = 2
        Me.Profilo_Letto.ColumnWidth = "150;100"
        Me.Profilo_Letto.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.Profilo_Letto.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.Profilo_Letto.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.Profilo_Letto.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.Profilo_Letto.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CType(Me.Profilo_Letto, System.Windows.Forms.ListControl).DisplayMember = "Text"
        CType(Me.Profilo_Letto, System.Windows.Forms.ComboBox).DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.Profilo_Letto.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Profilo_Letto.DropDownForeColor = System.Drawing.Color.Black
        Me.Profilo_Letto.DropDownStyle = MTGCComboBox.CustomDropDownStyle.Normale
        CType(Me.Profilo_Letto, System.Windows.Forms.ComboBox).DropDownWidth = 270
        CType(Me.Profilo_Letto, System.Windows.Forms.Control).Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Profilo_Letto.GridLineColor = System.Drawing.Color.LightGray
        Me.Profilo_Letto.GridLineHorizontal = False
        Me.Profilo_Letto.GridLineVertical = False
        Me.Profilo_Letto.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
        CType(Me.Profilo_Letto, System.Windows.Forms.Control).Location = New System.Drawing.Point(627, 11)
        Me.Profilo_Letto.ManagingFastMouseMoving = True
        Me.Profilo_Letto.ManagingFastMouseMovingInterval = 30
        CType(Me.Profilo_Letto, System.Windows.Forms.Control).Name = "Profilo_Letto"
        Me.Profilo_Letto.SelectedItem = Nothing
        Me.Profilo_Letto.SelectedValue = Nothing
        CType(Me.Profilo_Letto, System.Windows.Forms.Control).Size = New System.Drawing.Size(19, 20)
        CType(Me.Profilo_Letto, System.Windows.Forms.Control).TabIndex = 781
        CType(Me.Profilo_Letto, System.Windows.Forms.Control).Visible = False
        Me.Lista_badge.AllowUserToAddRows = False
        Me.Lista_badge.AllowUserToDeleteRows = False
        Me.Lista_badge.AllowUserToResizeColumns = False
        Me.Lista_badge.AllowUserToResizeRows = False
        DataGridViewCellStyle185.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle185.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle185.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle185.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle185.SelectionForeColor = System.Drawing.Color.Blue
        Me.Lista_badge.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle185
        Me.Lista_badge.BackgroundColor = System.Drawing.Color.LightGray
        Me.Lista_badge.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Lista_badge.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.Lista_badge.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle186.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle186.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle186.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle186.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle186.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle186.SelectionForeColor = System.Drawing.Color.MediumBlue
        DataGridViewCellStyle186.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lista_badge.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle186
        Me.Lista_badge.ColumnHeadersHeight = 30
        Me.Lista_badge.ColumnHeadersVisible = False
        DataGridViewCellStyle187.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle187.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle187.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle187.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle187.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle187.SelectionForeColor = System.Drawing.Color.MediumBlue
        DataGridViewCellStyle187.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Lista_badge.DefaultCellStyle = DataGridViewCellStyle187
        Me.Lista_badge.GridColor = System.Drawing.SystemColors.ButtonShadow
        Me.Lista_badge.Location = New System.Drawing.Point(13, 46)
        Me.Lista_badge.Name = "Lista_badge"
        Me.Lista_badge.ReadOnly = True
        Me.Lista_badge.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle188.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle188.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle188.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle188.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle188.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle188.SelectionForeColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle188.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lista_badge.RowHeadersDefaultCellStyle = DataGridViewCellStyle188
        Me.Lista_badge.RowHeadersVisible = False
        Me.Lista_badge.RowHeadersWidth = 10
        Me.Lista_badge.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Lista_badge.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Lista_badge.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Lista_badge.ShowCellToolTips = False
        Me.Lista_badge.Size = New System.Drawing.Size(634, 495)
        Me.Lista_badge.TabIndex = 677
        Me.Lista_profili.AllowUserToAddRows = False
        Me.Lista_profili.AllowUserToDeleteRows = False
        Me.Lista_profili.AllowUserToResizeColumns = False
        Me.Lista_profili.AllowUserToResizeRows = False
        DataGridViewCellStyle189.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle189.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle189.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle189.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle189.SelectionForeColor = System.Drawing.Color.Blue
        Me.Lista_profili.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle189
        Me.Lista_profili.BackgroundColor = System.Drawing.Color.LightGray
        Me.Lista_profili.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Lista_profili.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.Lista_profili.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle190.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle190.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle190.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle190.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle190.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle190.SelectionForeColor = System.Drawing.Color.MediumBlue
        DataGridViewCellStyle190.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lista_profili.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle190
        Me.Lista_profili.ColumnHeadersHeight = 30
        Me.Lista_profili.ColumnHeadersVisible = False
        DataGridViewCellStyle191.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle191.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle191.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle191.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle191.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle191.SelectionForeColor = System.Drawing.Color.MediumBlue
        DataGridViewCellStyle191.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Lista_profili.DefaultCellStyle = DataGridViewCellStyle191
        Me.Lista_profili.GridColor = System.Drawing.SystemColors.ButtonShadow
        Me.Lista_profili.Location = New System.Drawing.Point(25, 340)
        Me.Lista_profili.Name = "Lista_profili"
        Me.Lista_profili.ReadOnly = True
        Me.Lista_profili.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle192.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle192.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle192.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle192.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle192.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle192.SelectionForeColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle192.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lista_profili.RowHeadersDefaultCellStyle = DataGridViewCellStyle192
        Me.Lista_profili.RowHeadersVisible = False
        Me.Lista_profili.RowHeadersWidth = 10
        Me.Lista_profili.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Lista_profili.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Lista_profili.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Lista_profili.ShowCellToolTips = False
        Me.Lista_profili.Size = New System.Drawing.Size(330, 173)
        Me.Lista_profili.TabIndex = 786
        Me.BackgroundWorker_nodi.WorkerReportsProgress = True
        Me.BackgroundWorker_nodi.WorkerSupportsCancellation = True
        Me.Picture_Maschera.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Picture_Maschera.BackgroundImage = My.Resources.Resources.download
        Me.Picture_Maschera.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Picture_Maschera.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture_Maschera.Location = New System.Drawing.Point(1145, 568)
        Me.Picture_Maschera.Name = "Picture_Maschera"
        Me.Picture_Maschera.Size = New System.Drawing.Size(40, 40)
        Me.Picture_Maschera.TabIndex = 805
        Me.Picture_Maschera.TabStop = False
        Me.Etichetta_scenari.AutoSize = True
        Me.Etichetta_scenari.BackColor = System.Drawing.Color.Transparent
        Me.Etichetta_scenari.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Etichetta_scenari.ForeColor = System.Drawing.Color.Green
        Me.Etichetta_scenari.Location = New System.Drawing.Point(1266, 672)
        Me.Etichetta_scenari.Name = "Etichetta_scenari"
        Me.Etichetta_scenari.Size = New System.Drawing.Size(40, 13)
        Me.Etichetta_scenari.TabIndex = 808
        Me.Etichetta_scenari.Text = "Scenari"
        Me.TabControl_SET.Controls.Add(Me.TabPage1)
        Me.TabControl_SET.Controls.Add(Me.TabPage2)
        Me.TabControl_SET.Controls.Add(Me.TabPage3)
        Me.TabControl_SET.Controls.Add(Me.TabPage4)
        Me.TabControl_SET.Controls.Add(Me.TabPage5)
        Me.TabControl_SET.Controls.Add(Me.TabPage6)
        Me.TabControl_SET.Controls.Add(Me.TabPage7)
        Me.TabControl_SET.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl_SET.Location = New System.Drawing.Point(10, 11)
        Me.TabControl_SET.Name = "TabControl_SET"
        Me.TabControl_SET.SelectedIndex = 0
        Me.TabControl_SET.Size = New System.Drawing.Size(669, 580)
        Me.TabControl_SET.TabIndex = 809
        Me.TabPage1.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage1.Controls.Add(Me.Button_Sinottico_archivio)
        Me.TabPage1.Controls.Add(Me.Tasto_salva)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Button_elimina_sinottico)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label_sinottico)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Barra_sinottico)
        Me.TabPage1.Controls.Add(Me.PictureBox5)
        Me.TabPage1.Controls.Add(Me.Button_modifica)
        Me.TabPage1.Controls.Add(Me.PictureBox4)
        Me.TabPage1.Controls.Add(Me.Button_azioni_inserisci)
        Me.TabPage1.Controls.Add(Me.PictureBox3)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Controls.Add(Me.Lista_Periferiche_Sinottico)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(661, 551)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Sinottico"
        Me.Button_Sinottico_archivio.BackColor = System.Drawing.Color.Silver
        Me.Button_Sinottico_archivio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_Sinottico_archivio.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Sinottico_archivio.ForeColor = System.Drawing.Color.Maroon
        Me.Button_Sinottico_archivio.Image = My.Resources.Resources.Filerx
        Me.Button_Sinottico_archivio.Location = New System.Drawing.Point(615, 8)
        Me.Button_Sinottico_archivio.Name = "Button_Sinottico_archivio"
        Me.Button_Sinottico_archivio.Size = New System.Drawing.Size(31, 32)
        Me.Button_Sinottico_archivio.TabIndex = 758
        Me.Button_Sinottico_archivio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Sinottico_archivio.UseVisualStyleBackColor = False
        Me.TabPage2.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(661, 551)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Set Nodo"
        Me.GroupBox6.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox6.Controls.Add(Me.Button_azzera_Archivi)
        Me.GroupBox6.Location = New System.Drawing.Point(367, 434)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(250, 71)
        Me.GroupBox6.TabIndex = 769
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Pulizia Flash"
        Me.GroupBox5.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox5.Controls.Add(Me.Ora)
        Me.GroupBox5.Controls.Add(Me.Button_ora_day)
        Me.GroupBox5.Controls.Add(Me.Data)
        Me.GroupBox5.Controls.Add(Me.Scegli_settimana)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.Settimana)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.Leggi_orario)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Location = New System.Drawing.Point(46, 392)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(266, 124)
        Me.GroupBox5.TabIndex = 766
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Set Time"
        Me.GroupBox4.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox4.Controls.Add(Me.Button_scrivi_cardservice)
        Me.GroupBox4.Controls.Add(Me.Seriale_card)
        Me.GroupBox4.Location = New System.Drawing.Point(367, 335)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(251, 70)
        Me.GroupBox4.TabIndex = 765
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Card Service"
        Me.GroupBox3.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox3.Controls.Add(Me.TextBox_ID_Nodo)
        Me.GroupBox3.Controls.Add(Me.Button_ID_Nodo)
        Me.GroupBox3.Location = New System.Drawing.Point(367, 245)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(251, 67)
        Me.GroupBox3.TabIndex = 764
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ID Nodo"
        Me.GroupBox2.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox2.Controls.Add(Me.Button_disabilita_profilo)
        Me.GroupBox2.Controls.Add(Me.Button_abilita_profilo)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.TextBox_password)
        Me.GroupBox2.Controls.Add(Me.CheckBox_Lavoro)
        Me.GroupBox2.Controls.Add(Me.CheckBox_Accessi)
        Me.GroupBox2.Controls.Add(Me.TextBox_n_profilo)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Location = New System.Drawing.Point(367, 75)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(251, 153)
        Me.GroupBox2.TabIndex = 763
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Profilo Utente"
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Gainsboro
        Me.Label33.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(16, 107)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(48, 13)
        Me.Label33.TabIndex = 759
        Me.Label33.Text = "Password"
        Me.TextBox_password.BackColor = System.Drawing.Color.Yellow
        Me.TextBox_password.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_password.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_password.ForeColor = System.Drawing.Color.Black
        Me.TextBox_password.Location = New System.Drawing.Point(72, 102)
        Me.TextBox_password.MaxLength = 6
        Me.TextBox_password.Name = "TextBox_password"
        Me.TextBox_password.Size = New System.Drawing.Size(81, 22)
        Me.TextBox_password.TabIndex = 758
        Me.TextBox_password.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CheckBox_Lavoro.AutoSize = True
        Me.CheckBox_Lavoro.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Lavoro.Location = New System.Drawing.Point(72, 54)
        Me.CheckBox_Lavoro.Name = "CheckBox_Lavoro"
        Me.CheckBox_Lavoro.Size = New System.Drawing.Size(68, 17)
        Me.CheckBox_Lavoro.TabIndex = 761
        Me.CheckBox_Lavoro.Text = "M/Lavoro"
        Me.CheckBox_Lavoro.UseVisualStyleBackColor = True
        Me.CheckBox_Accessi.AutoSize = True
        Me.CheckBox_Accessi.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_Accessi.Location = New System.Drawing.Point(72, 36)
        Me.CheckBox_Accessi.Name = "CheckBox_Accessi"
        Me.CheckBox_Accessi.Size = New System.Drawing.Size(73, 17)
        Me.CheckBox_Accessi.TabIndex = 760
        Me.CheckBox_Accessi.Text = "M/Accessi"
        Me.CheckBox_Accessi.UseVisualStyleBackColor = True
        Me.GroupBox1.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox1.Controls.Add(Me.Nodo_etichetta)
        Me.GroupBox1.Controls.Add(Me.TextBox_Id_sedi)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.All_Text1)
        Me.GroupBox1.Controls.Add(Me.Classe_Nodo_Tipo)
        Me.GroupBox1.Controls.Add(Me.Scegli_sedi)
        Me.GroupBox1.Controls.Add(Me.All_Button3)
        Me.GroupBox1.Controls.Add(Me.All_Button2)
        Me.GroupBox1.Controls.Add(Me.All_Button4)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.All_Button1)
        Me.GroupBox1.Controls.Add(Me.Button_out1)
        Me.GroupBox1.Controls.Add(Me.TextBox_sedi)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.All_Text4)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.All_Text3)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.All_Text2)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Usc_Text1)
        Me.GroupBox1.Controls.Add(Me.Button_out2)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Usc_Text2)
        Me.GroupBox1.Location = New System.Drawing.Point(46, 71)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(266, 303)
        Me.GroupBox1.TabIndex = 762
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Set Parametri"
        Me.TabPage3.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage3.Controls.Add(Me.Lista_badge)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.Profilo_Letto)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(661, 551)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Accessi"
        Me.TabPage4.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage4.Controls.Add(Me.Lista_profili_orari)
        Me.TabPage4.Controls.Add(Me.ButtonChiudiProfiliorario)
        Me.TabPage4.Controls.Add(Me.Label_Profili_orari)
        Me.TabPage4.Controls.Add(Me.Etichetta_profilo_accessi)
        Me.TabPage4.Controls.Add(Me.Tasto_salva_accessi)
        Me.TabPage4.Controls.Add(Me.Sabato_accessi_pausa)
        Me.TabPage4.Controls.Add(Me.Lunedi_accessi_rientro)
        Me.TabPage4.Controls.Add(Me.Label10)
        Me.TabPage4.Controls.Add(Me.Lunedi_accessi_pausa)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Controls.Add(Me.Sabato_accessi_entrata)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.Sabato_accessi_rientro)
        Me.TabPage4.Controls.Add(Me.Label7)
        Me.TabPage4.Controls.Add(Me.Lunedi_accessi_uscita)
        Me.TabPage4.Controls.Add(Me.Tasto_modifica_accessi)
        Me.TabPage4.Controls.Add(Me.Label8)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.Venerdi_accessi_uscita)
        Me.TabPage4.Controls.Add(Me.Sabato_accessi_uscita)
        Me.TabPage4.Controls.Add(Me.Domenica_accessi_uscita)
        Me.TabPage4.Controls.Add(Me.Martedi_accessi_entrata)
        Me.TabPage4.Controls.Add(Me.Giovedi_accessi_entrata)
        Me.TabPage4.Controls.Add(Me.Label30)
        Me.TabPage4.Controls.Add(Me.Giovedi_accessi_pausa)
        Me.TabPage4.Controls.Add(Me.Venerdi_accessi_rientro)
        Me.TabPage4.Controls.Add(Me.Mercoledi_accessi_uscita)
        Me.TabPage4.Controls.Add(Me.Domenica_accessi_pausa)
        Me.TabPage4.Controls.Add(Me.Orario_accessi)
        Me.TabPage4.Controls.Add(Me.Martedi_accessi_pausa)
        Me.TabPage4.Controls.Add(Me.Giovedi_accessi_rientro)
        Me.TabPage4.Controls.Add(Me.Label29)
        Me.TabPage4.Controls.Add(Me.Mercoledi_accessi_rientro)
        Me.TabPage4.Controls.Add(Me.Venerdi_accessi_pausa)
        Me.TabPage4.Controls.Add(Me.Giovedi_accessi_uscita)
        Me.TabPage4.Controls.Add(Me.Martedi_accessi_rientro)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.Domenica_accessi_rientro)
        Me.TabPage4.Controls.Add(Me.Lunedi_accessi_entrata)
        Me.TabPage4.Controls.Add(Me.Venerdi_accessi_entrata)
        Me.TabPage4.Controls.Add(Me.Mercoledi_accessi_pausa)
        Me.TabPage4.Controls.Add(Me.Label28)
        Me.TabPage4.Controls.Add(Me.Domenica_accessi_entrata)
        Me.TabPage4.Controls.Add(Me.Martedi_accessi_uscita)
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Controls.Add(Me.Mercoledi_accessi_entrata)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(661, 551)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Profili Orari"
        Me.ButtonChiudiProfiliorario.BackColor = System.Drawing.Color.Gainsboro
        Me.ButtonChiudiProfiliorario.BackgroundImage = My.Resources.Resources.EsciN
        Me.ButtonChiudiProfiliorario.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonChiudiProfiliorario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonChiudiProfiliorario.ForeColor = System.Drawing.Color.Gainsboro
        Me.ButtonChiudiProfiliorario.Location = New System.Drawing.Point(523, 22)
        Me.ButtonChiudiProfiliorario.Name = "ButtonChiudiProfiliorario"
        Me.ButtonChiudiProfiliorario.Size = New System.Drawing.Size(15, 15)
        Me.ButtonChiudiProfiliorario.TabIndex = 804
        Me.ButtonChiudiProfiliorario.UseVisualStyleBackColor = False
        Me.Label_Profili_orari.AutoSize = True
        Me.Label_Profili_orari.BackColor = System.Drawing.Color.Transparent
        Me.Label_Profili_orari.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Profili_orari.ForeColor = System.Drawing.Color.DodgerBlue
        Me.Label_Profili_orari.Location = New System.Drawing.Point(11, 17)
        Me.Label_Profili_orari.Name = "Label_Profili_orari"
        Me.Label_Profili_orari.Size = New System.Drawing.Size(73, 15)
        Me.Label_Profili_orari.TabIndex = 800
        Me.Label_Profili_orari.Text = "Profili ORARI"
        Me.TabPage5.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage5.Controls.Add(Me.Button_scen_archiviati)
        Me.TabPage5.Controls.Add(Me.Lista_Scenario)
        Me.TabPage5.Controls.Add(Me.Label_letti_scenari)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(661, 551)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Scenari"
        Me.Button_scen_archiviati.BackColor = System.Drawing.Color.Silver
        Me.Button_scen_archiviati.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button_scen_archiviati.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_scen_archiviati.ForeColor = System.Drawing.Color.Maroon
        Me.Button_scen_archiviati.Image = My.Resources.Resources.Filerx
        Me.Button_scen_archiviati.Location = New System.Drawing.Point(615, 8)
        Me.Button_scen_archiviati.Name = "Button_scen_archiviati"
        Me.Button_scen_archiviati.Size = New System.Drawing.Size(35, 32)
        Me.Button_scen_archiviati.TabIndex = 677
        Me.Button_scen_archiviati.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_scen_archiviati.UseVisualStyleBackColor = False
        Me.Lista_Scenario.AllowUserToAddRows = False
        Me.Lista_Scenario.AllowUserToDeleteRows = False
        Me.Lista_Scenario.AllowUserToResizeColumns = False
        Me.Lista_Scenario.AllowUserToResizeRows = False
        DataGridViewCellStyle193.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle193.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle193.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle193.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle193.SelectionForeColor = System.Drawing.Color.Blue
        Me.Lista_Scenario.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle193
        Me.Lista_Scenario.BackgroundColor = System.Drawing.Color.LightGray
        Me.Lista_Scenario.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Lista_Scenario.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.Lista_Scenario.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle194.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle194.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle194.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle194.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle194.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle194.SelectionForeColor = System.Drawing.Color.MediumBlue
        DataGridViewCellStyle194.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lista_Scenario.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle194
        Me.Lista_Scenario.ColumnHeadersHeight = 30
        Me.Lista_Scenario.ColumnHeadersVisible = False
        DataGridViewCellStyle195.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle195.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle195.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle195.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle195.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle195.SelectionForeColor = System.Drawing.Color.MediumBlue
        DataGridViewCellStyle195.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Lista_Scenario.DefaultCellStyle = DataGridViewCellStyle195
        Me.Lista_Scenario.GridColor = System.Drawing.SystemColors.ButtonShadow
        Me.Lista_Scenario.Location = New System.Drawing.Point(11, 48)
        Me.Lista_Scenario.Name = "Lista_Scenario"
        Me.Lista_Scenario.ReadOnly = True
        Me.Lista_Scenario.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle196.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle196.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle196.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle196.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle196.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle196.SelectionForeColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle196.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lista_Scenario.RowHeadersDefaultCellStyle = DataGridViewCellStyle196
        Me.Lista_Scenario.RowHeadersVisible = False
        Me.Lista_Scenario.RowHeadersWidth = 10
        Me.Lista_Scenario.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Lista_Scenario.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Lista_Scenario.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Lista_Scenario.ShowCellToolTips = False
        Me.Lista_Scenario.Size = New System.Drawing.Size(639, 493)
        Me.Lista_Scenario.TabIndex = 676
        Me.Label_letti_scenari.AutoSize = True
        Me.Label_letti_scenari.BackColor = System.Drawing.Color.Transparent
        Me.Label_letti_scenari.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_letti_scenari.ForeColor = System.Drawing.Color.Black
        Me.Label_letti_scenari.Location = New System.Drawing.Point(11, 17)
        Me.Label_letti_scenari.Name = "Label_letti_scenari"
        Me.Label_letti_scenari.Size = New System.Drawing.Size(76, 15)
        Me.Label_letti_scenari.TabIndex = 674
        Me.Label_letti_scenari.Text = "Lista scenari "
        Me.TabPage6.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage6.Controls.Add(Me.Panel_set_master)
        Me.TabPage6.Controls.Add(Me.GroupBox_Posta_Master)
        Me.TabPage6.Controls.Add(Me.GroupBox8)
        Me.TabPage6.Controls.Add(Me.GroupBox_OraMaster)
        Me.TabPage6.Controls.Add(Me.TextBox_nem_sede)
        Me.TabPage6.Controls.Add(Me.Label48)
        Me.TabPage6.Controls.Add(Me.Text_sede_master)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(661, 551)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Set Master"
        Me.Panel_set_master.Controls.Add(Me.Label_set_master)
        Me.Panel_set_master.Controls.Add(Me.Button_esci_panel_set_mast)
        Me.Panel_set_master.Controls.Add(Me.Lista_Set_Master)
        Me.Panel_set_master.Location = New System.Drawing.Point(14, 14)
        Me.Panel_set_master.Name = "Panel_set_master"
        Me.Panel_set_master.Size = New System.Drawing.Size(144, 41)
        Me.Panel_set_master.TabIndex = 805
        Me.Label_set_master.AutoSize = True
        Me.Label_set_master.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_set_master.ForeColor = System.Drawing.Color.DarkOrchid
        Me.Label_set_master.Location = New System.Drawing.Point(24, 9)
        Me.Label_set_master.Name = "Label_set_master"
        Me.Label_set_master.Size = New System.Drawing.Size(117, 15)
        Me.Label_set_master.TabIndex = 806
        Me.Label_set_master.Text = "Parametri SET Master"
        Me.Label_set_master.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Button_esci_panel_set_mast.BackColor = System.Drawing.Color.Gainsboro
        Me.Button_esci_panel_set_mast.BackgroundImage = My.Resources.Resources.EsciN
        Me.Button_esci_panel_set_mast.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_esci_panel_set_mast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_esci_panel_set_mast.ForeColor = System.Drawing.Color.Gainsboro
        Me.Button_esci_panel_set_mast.Location = New System.Drawing.Point(612, 10)
        Me.Button_esci_panel_set_mast.Name = "Button_esci_panel_set_mast"
        Me.Button_esci_panel_set_mast.Size = New System.Drawing.Size(15, 15)
        Me.Button_esci_panel_set_mast.TabIndex = 805
        Me.Button_esci_panel_set_mast.UseVisualStyleBackColor = False
        Me.Lista_Set_Master.AllowUserToAddRows = False
        Me.Lista_Set_Master.AllowUserToDeleteRows = False
        Me.Lista_Set_Master.AllowUserToResizeColumns = False
        Me.Lista_Set_Master.AllowUserToResizeRows = False
        DataGridViewCellStyle197.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle197.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle197.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle197.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle197.SelectionForeColor = System.Drawing.Color.Blue
        Me.Lista_Set_Master.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle197
        Me.Lista_Set_Master.BackgroundColor = System.Drawing.Color.LightGray
        Me.Lista_Set_Master.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Lista_Set_Master.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.Lista_Set_Master.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle198.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle198.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle198.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle198.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle198.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle198.SelectionForeColor = System.Drawing.Color.MediumBlue
        DataGridViewCellStyle198.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lista_Set_Master.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle198
        Me.Lista_Set_Master.ColumnHeadersHeight = 30
        Me.Lista_Set_Master.ColumnHeadersVisible = False
        DataGridViewCellStyle199.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle199.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle199.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle199.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle199.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle199.SelectionForeColor = System.Drawing.Color.MediumBlue
        DataGridViewCellStyle199.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Lista_Set_Master.DefaultCellStyle = DataGridViewCellStyle199
        Me.Lista_Set_Master.GridColor = System.Drawing.SystemColors.ButtonShadow
        Me.Lista_Set_Master.Location = New System.Drawing.Point(21, 37)
        Me.Lista_Set_Master.Name = "Lista_Set_Master"
        Me.Lista_Set_Master.ReadOnly = True
        Me.Lista_Set_Master.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle200.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle200.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle200.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle200.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle200.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle200.SelectionForeColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle200.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Lista_Set_Master.RowHeadersDefaultCellStyle = DataGridViewCellStyle200
        Me.Lista_Set_Master.RowHeadersVisible = False
        Me.Lista_Set_Master.RowHeadersWidth = 10
        Me.Lista_Set_Master.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Lista_Set_Master.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Lista_Set_Master.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Lista_Set_Master.ShowCellToolTips = False
        Me.Lista_Set_Master.Size = New System.Drawing.Size(597, 464)
        Me.Lista_Set_Master.TabIndex = 804
        Me.GroupBox_Posta_Master.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox_Posta_Master.Controls.Add(Me.Button_salva_web)
        Me.GroupBox_Posta_Master.Controls.Add(Me.Button_ip_server)
        Me.GroupBox_Posta_Master.Controls.Add(Me.Label47)
        Me.GroupBox_Posta_Master.Controls.Add(Me.Ip_posta1)
        Me.GroupBox_Posta_Master.Controls.Add(Me.Label46)
        Me.GroupBox_Posta_Master.Controls.Add(Me.Server_posta_text)
        Me.GroupBox_Posta_Master.Controls.Add(Me.Ip_posta2)
        Me.GroupBox_Posta_Master.Controls.Add(Me.Ip_posta3)
        Me.GroupBox_Posta_Master.Controls.Add(Me.Chek_Notifiche_allarmi)
        Me.GroupBox_Posta_Master.Controls.Add(Me.Label41)
        Me.GroupBox_Posta_Master.Controls.Add(Me.Ip_posta4)
        Me.GroupBox_Posta_Master.Controls.Add(Me.Label42)
        Me.GroupBox_Posta_Master.Controls.Add(Me.Porta_posta)
        Me.GroupBox_Posta_Master.Controls.Add(Me.Mittente_posta)
        Me.GroupBox_Posta_Master.Controls.Add(Me.Label43)
        Me.GroupBox_Posta_Master.Controls.Add(Me.Mittente_nome)
        Me.GroupBox_Posta_Master.Controls.Add(Me.Pw_posta)
        Me.GroupBox_Posta_Master.Controls.Add(Me.Check_autor_posta)
        Me.GroupBox_Posta_Master.Controls.Add(Me.Label44)
        Me.GroupBox_Posta_Master.Controls.Add(Me.Label45)
        Me.GroupBox_Posta_Master.Controls.Add(Me.User_posta)
        Me.GroupBox_Posta_Master.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Posta_Master.ForeColor = System.Drawing.Color.Red
        Me.GroupBox_Posta_Master.Location = New System.Drawing.Point(25, 23)
        Me.GroupBox_Posta_Master.Name = "GroupBox_Posta_Master"
    End Sub
End Class
