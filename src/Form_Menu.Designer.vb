<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Menu
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Menu))
        Me.Citotel = New System.Windows.Forms.Button()
        Me.Sicurezza = New System.Windows.Forms.Button()
        Me.Esci = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Pabx = New System.Windows.Forms.Button()
        Me.Utenti = New System.Windows.Forms.Button()
        Me.Scenari = New System.Windows.Forms.Button()
        Me.Controllo = New System.Windows.Forms.Button()
        Me.Archivi = New System.Windows.Forms.Button()
        Me.Settaggio = New System.Windows.Forms.Button()
        Me.Gsm = New System.Windows.Forms.Button()
        Me.Data_testo = New System.Windows.Forms.Label()
        Me.Timer_ora = New System.Windows.Forms.Timer(Me.components)
        Me.Testo_ora = New System.Windows.Forms.Label()
        Me.Picture_ONLINE = New System.Windows.Forms.PictureBox()
        Me.Etchetta_connesso = New System.Windows.Forms.Label()
        Me.ParametriSW = New System.Windows.Forms.Button()
        Me.Button_riduci = New System.Windows.Forms.Button()
        Me.PictureBox_menu = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Barra = New System.Windows.Forms.ProgressBar()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label84 = New System.Windows.Forms.Label()
        CType(Me.Picture_ONLINE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_menu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Citotel
        '
        Me.Citotel.BackgroundImage = My.Resources.Resources.CITOFONO_GSM
        Me.Citotel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Citotel.Location = New System.Drawing.Point(398, 406)
        Me.Citotel.Name = "Citotel"
        Me.Citotel.Size = New System.Drawing.Size(85, 85)
        Me.Citotel.TabIndex = 220
        Me.Citotel.UseVisualStyleBackColor = True
        '
        'Sicurezza
        '
        Me.Sicurezza.BackgroundImage = My.Resources.Resources.SIC_GSM
        Me.Sicurezza.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Sicurezza.Location = New System.Drawing.Point(215, 313)
        Me.Sicurezza.Name = "Sicurezza"
        Me.Sicurezza.Size = New System.Drawing.Size(85, 85)
        Me.Sicurezza.TabIndex = 237
        Me.Sicurezza.UseVisualStyleBackColor = True
        '
        'Esci
        '
        Me.Esci.BackColor = System.Drawing.Color.SlateGray
        Me.Esci.BackgroundImage = My.Resources.Resources.EsciN
        Me.Esci.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Esci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Esci.ForeColor = System.Drawing.Color.SlateGray
        Me.Esci.Location = New System.Drawing.Point(1335, 10)
        Me.Esci.Name = "Esci"
        Me.Esci.Size = New System.Drawing.Size(21, 19)
        Me.Esci.TabIndex = 222
        Me.Esci.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.Label2.Location = New System.Drawing.Point(132, 133)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(351, 38)
        Me.Label2.TabIndex = 227
        Me.Label2.Text = " WelneRen  4.04"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label3.Location = New System.Drawing.Point(46, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(229, 21)
        Me.Label3.TabIndex = 226
        Me.Label3.Text = "Browser di programmazione "
        '
        'Pabx
        '
        Me.Pabx.BackgroundImage = My.Resources.Resources.CITOFONO_PBX
        Me.Pabx.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Pabx.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Pabx.Location = New System.Drawing.Point(398, 314)
        Me.Pabx.Name = "Pabx"
        Me.Pabx.Size = New System.Drawing.Size(85, 85)
        Me.Pabx.TabIndex = 238
        Me.Pabx.UseVisualStyleBackColor = True
        '
        'Utenti
        '
        Me.Utenti.BackColor = System.Drawing.Color.SteelBlue
        Me.Utenti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Utenti.Enabled = False
        Me.Utenti.ForeColor = System.Drawing.Color.SlateGray
        Me.Utenti.Location = New System.Drawing.Point(215, 222)
        Me.Utenti.Name = "Utenti"
        Me.Utenti.Size = New System.Drawing.Size(85, 85)
        Me.Utenti.TabIndex = 240
        Me.Utenti.UseVisualStyleBackColor = False
        '
        'Scenari
        '
        Me.Scenari.BackColor = System.Drawing.Color.PowderBlue
        Me.Scenari.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Scenari.Enabled = False
        Me.Scenari.Location = New System.Drawing.Point(307, 406)
        Me.Scenari.Name = "Scenari"
        Me.Scenari.Size = New System.Drawing.Size(85, 85)
        Me.Scenari.TabIndex = 241
        Me.Scenari.UseVisualStyleBackColor = False
        '
        'Controllo
        '
        Me.Controllo.BackgroundImage = My.Resources.Resources.icona_sinottico
        Me.Controllo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controllo.Location = New System.Drawing.Point(307, 222)
        Me.Controllo.Name = "Controllo"
        Me.Controllo.Size = New System.Drawing.Size(85, 85)
        Me.Controllo.TabIndex = 242
        Me.Controllo.UseVisualStyleBackColor = True
        '
        'Archivi
        '
        Me.Archivi.BackColor = System.Drawing.Color.Silver
        Me.Archivi.BackgroundImage = My.Resources.Resources.Programmatore
        Me.Archivi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Archivi.Location = New System.Drawing.Point(307, 314)
        Me.Archivi.Name = "Archivi"
        Me.Archivi.Size = New System.Drawing.Size(85, 85)
        Me.Archivi.TabIndex = 243
        Me.Archivi.UseVisualStyleBackColor = False
        '
        'Settaggio
        '
        Me.Settaggio.BackColor = System.Drawing.Color.SkyBlue
        Me.Settaggio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Settaggio.Enabled = False
        Me.Settaggio.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Settaggio.ForeColor = System.Drawing.Color.SlateGray
        Me.Settaggio.Location = New System.Drawing.Point(398, 222)
        Me.Settaggio.Name = "Settaggio"
        Me.Settaggio.Size = New System.Drawing.Size(85, 85)
        Me.Settaggio.TabIndex = 244
        Me.Settaggio.UseVisualStyleBackColor = False
        '
        'Gsm
        '
        Me.Gsm.BackgroundImage = My.Resources.Resources.GSM
        Me.Gsm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Gsm.Location = New System.Drawing.Point(215, 406)
        Me.Gsm.Name = "Gsm"
        Me.Gsm.Size = New System.Drawing.Size(85, 85)
        Me.Gsm.TabIndex = 246
        Me.Gsm.UseVisualStyleBackColor = True
        '
        'Data_testo
        '
        Me.Data_testo.AutoSize = True
        Me.Data_testo.BackColor = System.Drawing.Color.Transparent
        Me.Data_testo.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data_testo.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.Data_testo.Location = New System.Drawing.Point(1033, 638)
        Me.Data_testo.Name = "Data_testo"
        Me.Data_testo.Size = New System.Drawing.Size(55, 23)
        Me.Data_testo.TabIndex = 249
        Me.Data_testo.Text = "data"
        '
        'Timer_ora
        '
        Me.Timer_ora.Enabled = True
        Me.Timer_ora.Interval = 1000
        '
        'Testo_ora
        '
        Me.Testo_ora.AutoSize = True
        Me.Testo_ora.BackColor = System.Drawing.Color.Transparent
        Me.Testo_ora.Font = New System.Drawing.Font("Century Gothic", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Testo_ora.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Testo_ora.Location = New System.Drawing.Point(894, 526)
        Me.Testo_ora.Name = "Testo_ora"
        Me.Testo_ora.Size = New System.Drawing.Size(290, 112)
        Me.Testo_ora.TabIndex = 250
        Me.Testo_ora.Text = "12:00"
        '
        'Picture_ONLINE
        '
        Me.Picture_ONLINE.Image = CType(resources.GetObject("Picture_ONLINE.Image"), System.Drawing.Image)
        Me.Picture_ONLINE.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Picture_ONLINE.Location = New System.Drawing.Point(1542, 810)
        Me.Picture_ONLINE.Name = "Picture_ONLINE"
        Me.Picture_ONLINE.Size = New System.Drawing.Size(35, 36)
        Me.Picture_ONLINE.TabIndex = 431
        Me.Picture_ONLINE.TabStop = False
        '
        'Etchetta_connesso
        '
        Me.Etchetta_connesso.AutoSize = True
        Me.Etchetta_connesso.BackColor = System.Drawing.Color.Transparent
        Me.Etchetta_connesso.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Etchetta_connesso.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Etchetta_connesso.Location = New System.Drawing.Point(1409, 821)
        Me.Etchetta_connesso.Name = "Etchetta_connesso"
        Me.Etchetta_connesso.Size = New System.Drawing.Size(60, 16)
        Me.Etchetta_connesso.TabIndex = 432
        Me.Etchetta_connesso.Text = "Connesso"
        '
        'ParametriSW
        '
        Me.ParametriSW.BackgroundImage = My.Resources.Resources.S_INGRANAGGI
        Me.ParametriSW.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ParametriSW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ParametriSW.ForeColor = System.Drawing.Color.SlateGray
        Me.ParametriSW.Location = New System.Drawing.Point(1303, 6)
        Me.ParametriSW.Name = "ParametriSW"
        Me.ParametriSW.Size = New System.Drawing.Size(30, 28)
        Me.ParametriSW.TabIndex = 435
        Me.ParametriSW.UseVisualStyleBackColor = True
        '
        'Button_riduci
        '
        Me.Button_riduci.BackColor = System.Drawing.Color.SlateGray
        Me.Button_riduci.BackgroundImage = My.Resources.Resources.RiduciSchermo
        Me.Button_riduci.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_riduci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_riduci.ForeColor = System.Drawing.Color.SlateGray
        Me.Button_riduci.Location = New System.Drawing.Point(1276, 9)
        Me.Button_riduci.Name = "Button_riduci"
        Me.Button_riduci.Size = New System.Drawing.Size(23, 22)
        Me.Button_riduci.TabIndex = 437
        Me.Button_riduci.UseVisualStyleBackColor = False
        '
        'PictureBox_menu
        '
        Me.PictureBox_menu.BackgroundImage = My.Resources.Resources.TecnicoMenu
        Me.PictureBox_menu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox_menu.Location = New System.Drawing.Point(892, 222)
        Me.PictureBox_menu.Name = "PictureBox_menu"
        Me.PictureBox_menu.Size = New System.Drawing.Size(268, 269)
        Me.PictureBox_menu.TabIndex = 438
        Me.PictureBox_menu.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Image = My.Resources.Resources.easy__trasparente
        Me.PictureBox1.Location = New System.Drawing.Point(74, 615)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(99, 23)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 440
        Me.PictureBox1.TabStop = False
        '
        'Barra
        '
        Me.Barra.BackColor = System.Drawing.Color.SlateGray
        Me.Barra.ForeColor = System.Drawing.Color.DarkRed
        Me.Barra.Location = New System.Drawing.Point(489, 313)
        Me.Barra.Name = "Barra"
        Me.Barra.Size = New System.Drawing.Size(84, 85)
        Me.Barra.TabIndex = 803
        Me.Barra.UseWaitCursor = True
        Me.Barra.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Image = My.Resources.Resources.cyvirix_trasp
        Me.PictureBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox2.Location = New System.Drawing.Point(532, 169)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(73, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 1029
        Me.PictureBox2.TabStop = False
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Font = New System.Drawing.Font("Century Gothic", 6.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.Label84.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label84.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label84.Location = New System.Drawing.Point(459, 171)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(60, 13)
        Me.Label84.TabIndex = 1028
        Me.Label84.Text = "Software by"
        '
        'Form_Menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SlateGray
        Me.ClientSize = New System.Drawing.Size(1368, 744)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label84)
        Me.Controls.Add(Me.Barra)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox_menu)
        Me.Controls.Add(Me.Button_riduci)
        Me.Controls.Add(Me.ParametriSW)
        Me.Controls.Add(Me.Etchetta_connesso)
        Me.Controls.Add(Me.Picture_ONLINE)
        Me.Controls.Add(Me.Testo_ora)
        Me.Controls.Add(Me.Data_testo)
        Me.Controls.Add(Me.Gsm)
        Me.Controls.Add(Me.Settaggio)
        Me.Controls.Add(Me.Archivi)
        Me.Controls.Add(Me.Controllo)
        Me.Controls.Add(Me.Utenti)
        Me.Controls.Add(Me.Scenari)
        Me.Controls.Add(Me.Pabx)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Citotel)
        Me.Controls.Add(Me.Esci)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Sicurezza)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form_Menu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Melletra Tecnica"
        CType(Me.Picture_ONLINE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_menu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Citotel As System.Windows.Forms.Button
    Friend WithEvents Esci As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Sicurezza As System.Windows.Forms.Button
    Friend WithEvents Pabx As System.Windows.Forms.Button
    Friend WithEvents Utenti As System.Windows.Forms.Button
    Friend WithEvents Scenari As System.Windows.Forms.Button
    Friend WithEvents Controllo As System.Windows.Forms.Button
    Friend WithEvents Archivi As System.Windows.Forms.Button
    Friend WithEvents Settaggio As System.Windows.Forms.Button
    Friend WithEvents Gsm As System.Windows.Forms.Button
    Friend WithEvents Data_testo As System.Windows.Forms.Label
    Friend WithEvents Timer_ora As System.Windows.Forms.Timer
    Friend WithEvents Testo_ora As System.Windows.Forms.Label
    Friend WithEvents Picture_ONLINE As System.Windows.Forms.PictureBox
    Friend WithEvents Etchetta_connesso As System.Windows.Forms.Label
    Friend WithEvents ParametriSW As System.Windows.Forms.Button
    Friend WithEvents Button_riduci As System.Windows.Forms.Button
    Friend WithEvents PictureBox_menu As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Barra As System.Windows.Forms.ProgressBar
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
End Class
