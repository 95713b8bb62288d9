Partial Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'Label_master_3
        '
        Label_master_3.Name = "Label_master_3"
        Label_master_3.Size = New System.Drawing.Size(37, 13)
        Label_master_3.TabIndex = 823
        Label_master_3.Text = "Master"
        Label_master_3.Visible = False
        '
        'Master_sede_3
        '
        Master_sede_3.BackgroundImage = My.Resources.Resources.S_MASTER
        Master_sede_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Master_sede_3.Location = New System.Drawing.Point(176, 620)
        Master_sede_3.Name = "Master_sede_3"
        Master_sede_3.Size = New System.Drawing.Size(50, 50)
        Master_sede_3.TabIndex = 822
        Master_sede_3.UseVisualStyleBackColor = True
        Master_sede_3.Visible = False
        '
        'Label_master_4
        '
        Label_master_4.AutoSize = True
        Label_master_4.BackColor = System.Drawing.Color.Transparent
        Label_master_4.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label_master_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Label_master_4.Location = New System.Drawing.Point(253, 674)
        Label_master_4.Name = "Label_master_4"
        Label_master_4.Size = New System.Drawing.Size(37, 13)
        Label_master_4.TabIndex = 821
        Label_master_4.Text = "Master"
        Label_master_4.Visible = False
        '
        'Master_sede_4
        '
        Master_sede_4.BackgroundImage = My.Resources.Resources.S_MASTER
        Master_sede_4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Master_sede_4.Location = New System.Drawing.Point(247, 620)
        Master_sede_4.Name = "Master_sede_4"
        Master_sede_4.Size = New System.Drawing.Size(50, 50)
        Master_sede_4.TabIndex = 820
        Master_sede_4.UseVisualStyleBackColor = True
        Master_sede_4.Visible = False
        '
        'Label_master_5
        '
        Label_master_5.AutoSize = True
        Label_master_5.BackColor = System.Drawing.Color.Transparent
        Label_master_5.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label_master_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Label_master_5.Location = New System.Drawing.Point(326, 674)
        Label_master_5.Name = "Label_master_5"
        Label_master_5.Size = New System.Drawing.Size(37, 13)
        Label_master_5.TabIndex = 827
        Label_master_5.Text = "Master"
        Label_master_5.Visible = False
        '
        'Master_sede_5
        '
        Master_sede_5.BackgroundImage = My.Resources.Resources.S_MASTER
        Master_sede_5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Master_sede_5.Location = New System.Drawing.Point(318, 620)
        Master_sede_5.Name = "Master_sede_5"
        Master_sede_5.Size = New System.Drawing.Size(50, 50)
        Master_sede_5.TabIndex = 826
        Master_sede_5.UseVisualStyleBackColor = True
        Master_sede_5.Visible = False
        '
        'Label_master_6
        '
        Label_master_6.AutoSize = True
        Label_master_6.BackColor = System.Drawing.Color.Transparent
        Label_master_6.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label_master_6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Label_master_6.Location = New System.Drawing.Point(398, 674)
        Label_master_6.Name = "Label_master_6"
        Label_master_6.Size = New System.Drawing.Size(37, 13)
        Label_master_6.TabIndex = 825
        Label_master_6.Text = "Master"
        Label_master_6.Visible = False
        '
        'Master_sede_6
        '
        Master_sede_6.BackgroundImage = My.Resources.Resources.S_MASTER
        Master_sede_6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Master_sede_6.Location = New System.Drawing.Point(391, 620)
        Master_sede_6.Name = "Master_sede_6"
        Master_sede_6.Size = New System.Drawing.Size(50, 50)
        Master_sede_6.TabIndex = 824
        Master_sede_6.UseVisualStyleBackColor = True
        Master_sede_6.Visible = False
        '
        'Label_master_9
        '
        Label_master_9.AutoSize = True
        Label_master_9.BackColor = System.Drawing.Color.Transparent
        Label_master_9.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label_master_9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Label_master_9.Location = New System.Drawing.Point(615, 674)
        Label_master_9.Name = "Label_master_9"
        Label_master_9.Size = New System.Drawing.Size(37, 13)
        Label_master_9.TabIndex = 835
        Label_master_9.Text = "Master"
        Label_master_9.Visible = False
        '
        'Master_sede_9
        '
        Master_sede_9.BackgroundImage = My.Resources.Resources.S_MASTER
        Master_sede_9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Master_sede_9.Location = New System.Drawing.Point(607, 620)
        Master_sede_9.Name = "Master_sede_9"
        Master_sede_9.Size = New System.Drawing.Size(50, 50)
        Master_sede_9.TabIndex = 834
        Master_sede_9.UseVisualStyleBackColor = True
        Master_sede_9.Visible = False
        '
        'Label_master_10
        '
        Label_master_10.AutoSize = True
        Label_master_10.BackColor = System.Drawing.Color.Transparent
        Label_master_10.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label_master_10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Label_master_10.Location = New System.Drawing.Point(685, 674)
        Label_master_10.Name = "Label_master_10"
        Label_master_10.Size = New System.Drawing.Size(37, 13)
        Label_master_10.TabIndex = 833
        Label_master_10.Text = "Master"
        Label_master_10.Visible = False
        '
        'Master_sede_10
        '
        Master_sede_10.BackgroundImage = My.Resources.Resources.S_MASTER
        Master_sede_10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Master_sede_10.Location = New System.Drawing.Point(678, 620)
        Master_sede_10.Name = "Master_sede_10"
        Master_sede_10.Size = New System.Drawing.Size(50, 50)
        Master_sede_10.TabIndex = 832
        Master_sede_10.UseVisualStyleBackColor = True
        Master_sede_10.Visible = False
        '
        'Label_master_7
        '
        Label_master_7.AutoSize = True
        Label_master_7.BackColor = System.Drawing.Color.Transparent
        Label_master_7.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label_master_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Label_master_7.Location = New System.Drawing.Point(470, 674)
        Label_master_7.Name = "Label_master_7"
        Label_master_7.Size = New System.Drawing.Size(37, 13)
        Label_master_7.TabIndex = 831
        Label_master_7.Text = "Master"
        Label_master_7.Visible = False
        '
        'Master_sede_7
        '
        Master_sede_7.BackgroundImage = My.Resources.Resources.S_MASTER
        Master_sede_7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Master_sede_7.Location = New System.Drawing.Point(462, 620)
        Master_sede_7.Name = "Master_sede_7"
        Master_sede_7.Size = New System.Drawing.Size(50, 50)
        Master_sede_7.TabIndex = 830
        Master_sede_7.UseVisualStyleBackColor = True
        Master_sede_7.Visible = False
        '
        'Label_master_8
        '
        Label_master_8.AutoSize = True
        Label_master_8.BackColor = System.Drawing.Color.Transparent
        Label_master_8.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label_master_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Label_master_8.Location = New System.Drawing.Point(543, 674)
        Label_master_8.Name = "Label_master_8"
        Label_master_8.Size = New System.Drawing.Size(37, 13)
        Label_master_8.TabIndex = 829
        Label_master_8.Text = "Master"
        Label_master_8.Visible = False
        '
        'Master_sede_8
        '
        Master_sede_8.BackgroundImage = My.Resources.Resources.S_MASTER
        Master_sede_8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Master_sede_8.Location = New System.Drawing.Point(536, 620)
        Master_sede_8.Name = "Master_sede_8"
        Master_sede_8.Size = New System.Drawing.Size(50, 50)
        Master_sede_8.TabIndex = 828
        Master_sede_8.UseVisualStyleBackColor = True
        Master_sede_8.Visible = False
        '
        'DatiDataSet
        '
        Me.DatiDataSet.DataSetName = "DatiDataSet"
        Me.DatiDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'NodoTableAdapter
        '
        NodoTableAdapter.ClearBeforeFill = True
        '
        'PerifericheTableAdapter
        '
        PerifericheTableAdapter.ClearBeforeFill = True
        '
        'Azioni_SinotticoTableAdapter
        '
        Azioni_SinotticoTableAdapter.ClearBeforeFill = True
        '
        'ScenariTableAdapter
        '
        ScenariTableAdapter.ClearBeforeFill = True
        '
        'Orario_AccessiTableAdapter
        '
        Orario_AccessiTableAdapter.ClearBeforeFill = True
        '
        'Elenco_ScenariTableAdapter
        '
        Elenco_ScenariTableAdapter.ClearBeforeFill = True
        '
        'Sicurezza_IngressiTableAdapter
        '
        Sicurezza_IngressiTableAdapter.ClearBeforeFill = True
        '
        'Sicurezza_SettoriTableAdapter
        '
        Sicurezza_SettoriTableAdapter.ClearBeforeFill = True
        '
        'Nodo_BindingSource
        '
        Nodo_BindingSource.DataMember = "Nodo"
        Nodo_BindingSource.DataSource = Me.DatiDataSet
        '
        'Periferiche_BindingSource
        '
        Periferiche_BindingSource.DataMember = "Periferiche"
        Periferiche_BindingSource.DataSource = Me.DatiDataSet
        '
        'Sedi_BindingSource
        '
        Sedi_BindingSource.DataMember = "Sedi"
        Sedi_BindingSource.DataSource = Me.DatiDataSet
        '
        'SediTableAdapter
        '
        SediTableAdapter.ClearBeforeFill = True
        '
        'Azioni_BindingSource
        '
        Azioni_BindingSource.DataMember = "Azione"
        Azioni_BindingSource.DataSource = Me.DatiDataSet
        '
        'AzioneTableAdapter
        '
        AzioneTableAdapter.ClearBeforeFill = True
        '
        'Azioni_sinottico_BindingSource
        '
        Azioni_sinottico_BindingSource.DataMember = "Azioni_Sinottico"
        Azioni_sinottico_BindingSource.DataSource = Me.DatiDataSet
        '
        'Scenari_BindingSource
        '
        Scenari_BindingSource.DataMember = "Scenari"
        Scenari_BindingSource.DataSource = Me.DatiDataSet
        '
        'Orario_Accessi_BindingSource
        '
        Orario_Accessi_BindingSource.DataMember = "Orario_Accessi"
        Orario_Accessi_BindingSource.DataSource = Me.DatiDataSet
        '
        'Elenco_Senario_BindingSource
        '
        Elenco_Senario_BindingSource.DataMember = "Elenco_Scenari"
        Elenco_Senario_BindingSource.DataSource = Me.DatiDataSet
        '
        'Ing_Sicurezza_BindingSource
        '
        Ing_Sicurezza_BindingSource.DataMember = "Sicurezza_Ingressi"
        Ing_Sicurezza_BindingSource.DataSource = Me.DatiDataSet
        '
        'Settori_BindingSource
        '
        Settori_BindingSource.DataMember = "Sicurezza_Settori"
        Settori_BindingSource.DataSource = Me.DatiDataSet
        '
        'SetUp_BindingSource
        '
        SetUp_BindingSource.DataMember = "Setup"
        SetUp_BindingSource.DataSource = Me.DatiDataSet
        '
        'DatiDataSet1
        '
        Me.DatiDataSet1.DataSetName = "DatiDataSet"
        Me.DatiDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SetupTableAdapter
        '
        SetupTableAdapter.ClearBeforeFill = True
        '
        'Button_nuova_sede
        '
        Button_nuova_sede.BackgroundImage = My.Resources.Resources.S_SCENARI
        Button_nuova_sede.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Button_nuova_sede.Location = New System.Drawing.Point(1135, 622)
        Button_nuova_sede.Name = "Button_nuova_sede"
        Button_nuova_sede.Size = New System.Drawing.Size(50, 50)
        Button_nuova_sede.TabIndex = 836
        Button_nuova_sede.UseVisualStyleBackColor = True
        '
        'Etichetta_nuova_sede
        '
        Etichetta_nuova_sede.AutoSize = True
        Etichetta_nuova_sede.BackColor = System.Drawing.Color.Transparent
        Etichetta_nuova_sede.Font = New System.Drawing.Font("Century Gothic", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Etichetta_nuova_sede.ForeColor = System.Drawing.Color.CornflowerBlue
        Etichetta_nuova_sede.Location = New System.Drawing.Point(1142, 673)
        Etichetta_nuova_sede.Name = "Etichetta_nuova_sede"
        Etichetta_nuova_sede.Size = New System.Drawing.Size(41, 13)
        Etichetta_nuova_sede.TabIndex = 837
        Etichetta_nuova_sede.Text = "N/Sede"
        '
        'Form_MappeNodi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = My.Resources.Resources.easyeffetto
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1360, 736)
        Me.Controls.Add(Me.Etichetta_nuova_sede)
        Me.Controls.Add(Me.Button_nuova_sede)
        Me.Controls.Add(Me.Panel_Parametri)
        Me.Controls.Add(Me.Master_sede_9)
        Me.Controls.Add(Me.Master_sede_10)
        Me.Controls.Add(Me.Master_sede_7)
        Me.Controls.Add(Me.Master_sede_8)
        Me.Controls.Add(Me.Master_sede_5)
        Me.Controls.Add(Me.Master_sede_6)
        Me.Controls.Add(Me.Master_sede_3)
        Me.Controls.Add(Me.Master_sede_4)
        Me.Controls.Add(Me.Master_sede_1)
        Me.Controls.Add(Me.Master_sede_2)
        Me.Controls.Add(Me.Label_master_9)
        Me.Controls.Add(Me.Label_master_10)
        Me.Controls.Add(Me.Label_master_7)
        Me.Controls.Add(Me.Label_master_8)
        Me.Controls.Add(Me.Label_master_5)
        Me.Controls.Add(Me.Label_master_6)
        Me.Controls.Add(Me.Label_master_3)
        Me.Controls.Add(Me.Label_master_4)
        Me.Controls.Add(Me.Label_master_1)
        Me.Controls.Add(Me.Panel_Progetto)
        Me.Controls.Add(Me.Panel_Allarm_room)
        Me.Controls.Add(Me.Etichetta_Nuovo_Nodo)
        Me.Controls.Add(Me.Button_Nuovo_Nodo)
        Me.Controls.Add(Me.Etichetta_scenari)
        Me.Controls.Add(Me.Picture_Maschera)
        Me.Controls.Add(Me.Panel_comandi)
        Me.Controls.Add(Me.Panel_cambio_pagina)
        Me.Controls.Add(Me.LineaOR)
        Me.Controls.Add(Me.LineaVER)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label_master_2)
        Me.Controls.Add(Me.Panel_allarmi)
        Me.Controls.Add(Me.Button_scenari)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form_MappeNodi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.Immag_messaggio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Immagine_nodo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_allarmi.ResumeLayout(False)
        Me.Panel_allarmi.PerformLayout()
        Me.Panel_comandi.ResumeLayout(False)
        Me.Panel_comandi.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lista_Periferiche_Sinottico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_cambio_pagina.ResumeLayout(False)
        Me.Panel_cambio_pagina.PerformLayout()
        CType(Me.Lista_profili_orari, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lista_storico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lista_badge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lista_profili, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture_Maschera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl_SET.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.Lista_Scenario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.Panel_set_master.ResumeLayout(False)
        Me.Panel_set_master.PerformLayout()
        CType(Me.Lista_Set_Master, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_Posta_Master.ResumeLayout(False)
        Me.GroupBox_Posta_Master.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox_OraMaster.ResumeLayout(False)
        Me.GroupBox_OraMaster.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.Panel_Parametri.ResumeLayout(False)
        Me.Panel_Parametri.PerformLayout()
        Me.Panel_Allarm_room.ResumeLayout(False)
        Me.Panel_Allarm_room.PerformLayout()
        Me.Panel_Progetto.ResumeLayout(False)
        Me.Panel_Progetto.PerformLayout()
        CType(Me.DatiDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Nodo_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Periferiche_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sedi_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Azioni_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Azioni_sinottico_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Scenari_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Orario_Accessi_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Elenco_Senario_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ing_Sicurezza_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Settori_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SetUp_BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DatiDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
