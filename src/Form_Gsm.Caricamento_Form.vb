' Lets the user drag the form with the left mouse button, and on Load prepares the whole GSM form.
' The three mouse handlers share mouseOffset and isMouseDown: MouseDown starts a drag, MouseMove
' moves the form while it lasts, and MouseUp ends it. Load first detaches the change handlers of
' the grids and combo boxes, then fills the DatiDataSet tables, resets program flags and control
' states, binds the combos and grids and sets their columns. Only then does it reattach the
' handlers and adapt the tabs, group boxes and UtentiMAX to the PABX_GSM mode. Each handler
' catches any runtime error, shows its description in a MsgBox and leaves the rest of the method
' undone.
Imports MTGCComboBox

Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents so their events can be wired by Handles clauses or by
    ''' AddHandler elsewhere in the partial class.
    ''' </summary>
    Friend WithEvents Label326 As System.Windows.Forms.Label
    Friend WithEvents Label327 As System.Windows.Forms.Label
    Friend WithEvents Label328 As System.Windows.Forms.Label
    Friend WithEvents Label341 As System.Windows.Forms.Label
    Friend WithEvents Label332 As System.Windows.Forms.Label
    Friend WithEvents Label331 As System.Windows.Forms.Label
    Friend WithEvents Label330 As System.Windows.Forms.Label
    Friend WithEvents Orario_gsm_modifica As System.Windows.Forms.Button
    Friend WithEvents Panel_PW_Bluthout As System.Windows.Forms.Panel
    Friend WithEvents Label342 As System.Windows.Forms.Label
    Friend WithEvents Password_3_BT As System.Windows.Forms.TextBox
    Friend WithEvents Button_PW3_delete_BT As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents Barra_fonia As System.Windows.Forms.ProgressBar
    Friend WithEvents Button_Stop_Sistema As System.Windows.Forms.Button

    ''' <summary>
    ''' Passes the message number and the ProgressBarColor value, as wParam with lParam 0, straight
    ''' to the bar's native window through SendMessage. Reading Handle creates the window if it does
    ''' not exist yet, so this works even before the bar is shown.
    ''' </summary>
    Private Shared Sub ChangeProgBarColor(ByVal ProgressBar_name As ProgressBar, ByVal ProgressBar_Color As ProgressBarColor)
        SendMessage(ProgressBar_name.Handle, &H410, ProgressBar_Color, 0)
    End Sub

    ''' <summary>
    ''' Stores the negated click point inside the form as the drag offset. For example, a left click
    ''' at (30,10) gives mouseOffset (-30,-10). Other buttons do not start a drag.
    ''' </summary>
    Private Sub Form_Menu_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' Any error jumps to Errore, which shows the message and resumes at Uscita to leave the
        ' handler; the same pattern is used by every handler here.
        On error GoTo Errore

        If e.Button = Windows.Forms.MouseButtons.Left Then
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If
Uscita:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Uscita
    End Sub

    Private Sub Form_Menu_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        On error GoTo Errore

        If isMouseDown Then
            ' MousePosition is in screen coordinates. Adding the stored offset gives the form's
            ' new top-left corner, so the grabbed point stays under the cursor. For example,
            ' cursor (500,300) with offset (-30,-10) moves the form to (470,290).
            Dim mousePos As Point = Windows.Forms.Control.MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Location = mousePos
        End If
Uscita:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Uscita
    End Sub

    Private Sub Form_Menu_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        On error GoTo Errore

        ' Only a left-button release ends the drag, matching MouseDown, so releasing another
        ' button leaves a left-button drag running.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            isMouseDown = False
        End If
Uscita:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Uscita
    End Sub

    Private Sub Form_Gsm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        On error GoTo Errore

        ' The image column is built up front but added to Data_Utenti only further down, and only
        ' when the grid has fewer than 26 columns.
        Dim imgColumn As New DataGridViewImageColumn()

        'inizializzazione variabili prog
        For i = 0 To 7
            ' Resets entries 0 to 7 of both flag arrays, so each array needs at least eight
            ' elements or the loop raises an error and Load stops.
            tasto_flash_ON(i) = False
            tasto_flash_OFF(i) = False
        Next

        ' These handlers are removed before the tables, data sources and SelectedIndex values
        ' change, so the loading steps below do not fire them against a half-built form. They are
        ' added back once configuration is done.
        RemoveHandler Ricerca_Gestore.SelectedIndexChanged, AddressOf Ricerca_Gestore_SelectedIndexChanged
        RemoveHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
        RemoveHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged
        RemoveHandler Orario_accessi_set.SelectedIndexChanged, AddressOf Orario_accessi_set_SelectedIndexChanged
        RemoveHandler Sicurezza_settori_tab.CellValueChanged, AddressOf Sicurezza_settori_tab_CellValueChanged

        ' Progress is reported only while the background worker is running. DoEvents then lets
        ' pending window messages, such as a progress repaint, be processed before the long fills.
        If bw.IsBusy = True Then
            bw.ReportProgress(5)
        End If
        Application.DoEvents()

        ' Fills every DatiDataSet table the form uses. The grids and combos below read these
        ' tables or fresh GetData results from the same adapters.
        Me.Orario_AccessiTableAdapter.Fill(Me.DatiDataSet.Orario_Accessi)
        Me.PersonaleTableAdapter.Fill(Me.DatiDataSet.Personale)
        Me.Sicurezza_SettoriTableAdapter.Fill(Me.DatiDataSet.Sicurezza_Settori)
        Me.Sicurezza_IngressiTableAdapter.Fill(Me.DatiDataSet.Sicurezza_Ingressi)
        Me.Gsm_IngressiTableAdapter.Fill(Me.DatiDataSet.Gsm_Ingressi)
        Me.SetupTableAdapter.Fill(Me.DatiDataSet.Setup)
        Me.Gsm_GestoriTableAdapter.Fill(Me.DatiDataSet.Gsm_Gestori)
        Me.Gsm_UsciteTableAdapter.Fill(Me.DatiDataSet.Gsm_Uscite)
        Me.Azioni_GsmTableAdapter.Fill(Me.DatiDataSet.Azioni_Gsm)
        Me.Azioni_Gsm_InterneTableAdapter.Fill(Me.DatiDataSet.Azioni_Gsm_Interne)

        If bw.IsBusy = True Then
            bw.ReportProgress(20)
        End If
        Application.DoEvents()

        Call Elimina_dati_database("no", Barra)

        ' Puts the form into its idle state: no pending edit, terminal flags reset, and command,
        ' recording and scan buttons hidden or disabled until later code turns them on.
        Tab_DBase_temporanee = New DataTable
        modifica_utente = False
        terminale_key = False
        rx_terminale = True
        Tasto_salva.Visible = False
        Attiva_Uscita_1.Enabled = False
        Attiva_Uscita_2.Enabled = False
        Label_stato_out2.Visible = False
        ButtonStop_Archivio.Visible = False
        Button_Stop_Sistema.Visible = False
        Button_orario.Visible = False
        Orario_accessi.Visible = False
        ButtonPIN.Enabled = False
        Button_sblocca_sim.Enabled = False
        Pin.BackColor = Color.Red
        Pin.ForeColor = Color.White
        Label_ID_nodo.Text = "---"
        ' The connection-off picture is loaded from a Resources folder under the current working
        ' directory. If the file is missing, FromFile raises an error, and the rest of Load,
        ' including the handler re-attachment, is skipped.
        Immagine_nodo.Image = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/connessioneoff.gif")

        Serial_temp(0) = ""
        Serial_temp(1) = ""
        stati_off_line = True

        Button_com.Visible = False
        seriale_setup.Visible = False
        modifica_database = False
        Rec.BackColor = Color.LightGray
        Rec.Enabled = False
        Play.BackColor = Color.LightGray
        Play.Enabled = False
        Scelta_Tast.Visible = False
        Scelta_Out.Visible = False
        Button_invia_id.Visible = False
        Stop_scansione.Visible = False
        Group_profili_rx.Visible = False
        Button_salva_rete.Visible = False

        button_val = 0
        button_val_sett = 1

        ' The same user table backs both the Utenti binding source (and through it Data_Utenti)
        ' and the phone search combo.
        tabella_utenti = PersonaleTableAdapter.Utenti_Gsm_GetDataBy()
        Utenti.DataSource = tabella_utenti

        tabella_setup = SetupTableAdapter.GetData

        Telefono_Ricerca.Text = ""
        Telefono_Ricerca.Items.Clear()
        Telefono_Ricerca.LoadingType = CaricamentoCombo.Automatic
        ' New String(2) declares upper bound 2, so the array holds the three column names listed.
        ' ValueMember picks ID_Personale as the item value.
        Telefono_Ricerca.SourceDataString = New String(2) {"Telefono", "Intestazione", "ID_Personale"}
        Telefono_Ricerca.SourceDataTable = tabella_utenti
        Telefono_Ricerca.ValueMember = "ID_Personale"
        ' SelectedIndex -1 leaves the search combo empty until the user picks an entry.
        Telefono_Ricerca.SelectedIndex = -1

        ' The operator combo is loaded the same way with two columns. Its SelectedIndexChanged
        ' handler is still detached here, so clearing the selection does not trigger it.
        Dim tab_gestori As DataTable = Gsm_GestoriTableAdapter.GetData()
        Ricerca_Gestore.Text = ""
        Ricerca_Gestore.Items.Clear()
        Ricerca_Gestore.LoadingType = CaricamentoCombo.Automatic
        Ricerca_Gestore.SourceDataString = New String(1) {"Nome", "ID_Gestore"}
        Ricerca_Gestore.SourceDataTable = tab_gestori
        Ricerca_Gestore.ValueMember = "ID_Gestore"
        Ricerca_Gestore.SelectedIndex = -1
  
        Orario_accessi.Text = ""
        Orario_accessi.Items.Clear()
        Orario_accessi.LoadingType = CaricamentoCombo.Automatic
        Orario_accessi.SourceDataString = New String(1) {"Etichetta", "ID_Orario_Accessi"}
        ' With no rows in Orario_Accessi there is no index 0, so nothing is selected.
        Orario_accessi.SourceDataTable = Orario_AccessiTableAdapter.GetData()
        ' With no rows in Orario_Accessi there is no index 0, so nothing is selected.
        If Orario_accessi.Items.Count > 0 Then
            Orario_accessi.SelectedIndex = 0
        End If

        Orario_accessi_set.Text = ""
        Orario_accessi_set.Items.Clear()
        Orario_accessi_set.LoadingType = CaricamentoCombo.Automatic
        Orario_accessi_set.SourceDataString = New String(1) {"Etichetta", "ID_Orario_Accessi"}
        ' A second GetData call gives this combo its own table, separate from Orario_accessi's.
        Orario_accessi_set.SourceDataTable = Orario_AccessiTableAdapter.GetData()
        If Orario_accessi_set.Items.Count > 0 Then
            Orario_accessi_set.SelectedIndex = 0
        End If

        Data_Utenti.DataSource = Utenti
        Sicurezza_settori_tab.DataSource = Sicurezza_SettoriTableAdapter.ListaSettoriAkitaGetDataBy

        ' Makes every user column non-sortable. The row height assignment sits inside the loop but
        ' sets the same value each time.
        For i = 0 To Data_Utenti.Columns.Count - 1
            Data_Utenti.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Data_Utenti.RowTemplate.Height = 22
        Next

        imgColumn.HeaderText = "Mod"
        imgColumn.Name = "Immagine"

        ' The count check keeps the image column from being added twice if Load runs again on a
        ' grid that already holds it. The lines below look up Columns("Immagine"), so that column
        ' must exist by then.
        If Data_Utenti.Columns.Count < 26 Then
            Data_Utenti.Columns.Add(imgColumn)
        End If

        ' Display positions 0 to 25 follow the listed order. A name that does not match a grid
        ' column makes the lookup return Nothing, and the property access raises an error that
        ' ends Load.
        Data_Utenti.Columns("Interno_Gsm").DisplayIndex = 0
        Data_Utenti.Columns("ID_Personale").DisplayIndex = 1
        Data_Utenti.Columns("Intestazione").DisplayIndex = 2
        Data_Utenti.Columns("Societa").DisplayIndex = 3
        Data_Utenti.Columns("Qualifica").DisplayIndex = 4
        Data_Utenti.Columns("Matricola").DisplayIndex = 5
        Data_Utenti.Columns("Codice_fiscale").DisplayIndex = 6
        Data_Utenti.Columns("Indirizzo").DisplayIndex = 7
        Data_Utenti.Columns("Cap").DisplayIndex = 8
        Data_Utenti.Columns("Citta").DisplayIndex = 9
        Data_Utenti.Columns("Telefono").DisplayIndex = 10
        Data_Utenti.Columns("Cellulare").DisplayIndex = 11
        Data_Utenti.Columns("Mail").DisplayIndex = 12
        Data_Utenti.Columns("Password").DisplayIndex = 13
        Data_Utenti.Columns("Foto").DisplayIndex = 14
        Data_Utenti.Columns("Impronta").DisplayIndex = 15
        Data_Utenti.Columns("Orario_Accessi").DisplayIndex = 16
        Data_Utenti.Columns("Menu_Accessi").DisplayIndex = 17
        Data_Utenti.Columns("Menu_Lavoro").DisplayIndex = 18
        Data_Utenti.Columns("Amministratore").DisplayIndex = 19
        Data_Utenti.Columns("Display_Citotel").DisplayIndex = 20
        Data_Utenti.Columns("Numero_Amministratore").DisplayIndex = 21
        Data_Utenti.Columns("Interno_Centralino").DisplayIndex = 22
        Data_Utenti.Columns("Numero_richiamata").DisplayIndex = 23
        Data_Utenti.Columns("Etichetta").DisplayIndex = 24
        Data_Utenti.Columns("Immagine").DisplayIndex = 25

        ' After these settings the visible columns are Pos, Intestazione, Telefono, A, Profilo and
        ' the Mod image column; everything else is hidden.
        Data_Utenti.Columns("Interno_Gsm").Width = 50
        Data_Utenti.Columns("ID_Personale").Visible = False
        Data_Utenti.Columns("Intestazione").Width = 120
        Data_Utenti.Columns("Societa").Visible = False
        Data_Utenti.Columns("Qualifica").Visible = False
        Data_Utenti.Columns("Matricola").Visible = False
        Data_Utenti.Columns("Codice_fiscale").Visible = False
        Data_Utenti.Columns("Indirizzo").Visible = False
        Data_Utenti.Columns("Cap").Visible = False
        Data_Utenti.Columns("Citta").Visible = False
        Data_Utenti.Columns("Telefono").Width = 110
        Data_Utenti.Columns("Cellulare").Visible = False
        Data_Utenti.Columns("Mail").Visible = False
        Data_Utenti.Columns("Password").Visible = False
        Data_Utenti.Columns("Foto").Visible = False
        Data_Utenti.Columns("Impronta").Visible = False
        Data_Utenti.Columns("Orario_Accessi").Visible = False
        Data_Utenti.Columns("Menu_Accessi").Visible = False
        Data_Utenti.Columns("Menu_Lavoro").Visible = False
        Data_Utenti.Columns("Amministratore").Width = 30
        Data_Utenti.Columns("Display_Citotel").Visible = False
        Data_Utenti.Columns("Interno_Centralino").Visible = False
        Data_Utenti.Columns("Numero_richiamata").Visible = False
        Data_Utenti.Columns("Etichetta").Width = 100
        Data_Utenti.Columns("Immagine").Width = 50
        Data_Utenti.Columns("Telefono").HeaderText = "Telefono"
        Data_Utenti.Columns("Interno_Gsm").HeaderText = "Pos"
        Data_Utenti.Columns("Etichetta").HeaderText = "Profilo"
        Data_Utenti.Columns("Amministratore").HeaderText = "A"
        Data_Utenti.Columns("Numero_Amministratore").Visible = False
        Data_Utenti.Columns("Interno_Gsm").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Data_Utenti.Columns("Telefono").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Builds a bold font from the grid's default family and size, so the position column stays
        ' in step with the grid font.
        Data_Utenti.Columns("Interno_Gsm").DefaultCellStyle.Font = New Font(Data_Utenti.DefaultCellStyle.Font.FontFamily, Data_Utenti.DefaultCellStyle.Font.Size, FontStyle.Bold)
        Data_Utenti.Columns("Interno_Gsm").DefaultCellStyle.ForeColor = Color.Green

        ' The sectors grid gets the same non-sortable treatment and a fixed column order.
        For i = 0 To Sicurezza_settori_tab.Columns.Count - 1
            Sicurezza_settori_tab.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Sicurezza_settori_tab.Columns("ID_Settori").DisplayIndex = 0
        Sicurezza_settori_tab.Columns("Settore").DisplayIndex = 1
        Sicurezza_settori_tab.Columns("Descrizione").DisplayIndex = 2
        Sicurezza_settori_tab.Columns("Profilo").DisplayIndex = 3
        Sicurezza_settori_tab.Columns("Etichetta").DisplayIndex = 4
        Sicurezza_settori_tab.Columns("Periferica").DisplayIndex = 5
        Sicurezza_settori_tab.Columns("Nodo").DisplayIndex = 6

        Sicurezza_settori_tab.Columns("Etichetta").HeaderText = "Profilo"
        Sicurezza_settori_tab.Columns("Settore").DefaultCellStyle.BackColor = Color.Beige
        Sicurezza_settori_tab.Columns("Settore").DefaultCellStyle.ForeColor = Color.Black
        Sicurezza_settori_tab.Columns("Settore").DefaultCellStyle.Font = New Font(Sicurezza_settori_tab.DefaultCellStyle.Font.FontFamily, Sicurezza_settori_tab.DefaultCellStyle.Font.Size, FontStyle.Bold)
        Sicurezza_settori_tab.Columns("Settore").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Sicurezza_settori_tab.Columns("Descrizione").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Settore and Etichetta are read-only, so among the visible sector columns only
        ' Descrizione can be edited by the user.
        Sicurezza_settori_tab.Columns("Settore").ReadOnly = True
        Sicurezza_settori_tab.Columns("Etichetta").ReadOnly = True

        Sicurezza_settori_tab.Columns("ID_Settori").Visible = False
        Sicurezza_settori_tab.Columns("Settore").Width = 20
        Sicurezza_settori_tab.Columns("Descrizione").Width = 90
        Sicurezza_settori_tab.Columns("Periferica").Visible = False
        Sicurezza_settori_tab.Columns("Nodo").Visible = False
        Sicurezza_settori_tab.Columns("Profilo").Visible = False
        Sicurezza_settori_tab.Columns("Etichetta").Width = 60

        ' From here on, user edits and selections in these grids and combos reach their handlers
        ' again.
        AddHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
        AddHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged
        AddHandler Orario_accessi_set.SelectedIndexChanged, AddressOf Orario_accessi_set_SelectedIndexChanged
        AddHandler Sicurezza_settori_tab.CellValueChanged, AddressOf Sicurezza_settori_tab_CellValueChanged
        AddHandler Ricerca_Gestore.SelectedIndexChanged, AddressOf Ricerca_Gestore_SelectedIndexChanged

        If bw.IsBusy = True Then
            bw.ReportProgress(100)
        End If
        Application.DoEvents()

        If PABX_GSM = "GSMACCESS" Then
            ' Removes the tab at index 1 of each tab control, so each control must have at least
            ' two pages. Running this again would remove whichever page has moved into that slot.
            Movimenti.TabPages.RemoveAt(1)
            TabControl_OUT.TabPages.RemoveAt(1)
            GroupBox_periferiche.Enabled = False
            GroupBox_OUT3.Enabled = False
            GroupBox_OUT4.Enabled = False
            GroupBox_ID.Enabled = False
            GroupBoxMexSer4.Enabled = False
            GroupBoxMexSer5.Enabled = False
            GroupBoxMexSer6.Enabled = False
            GroupBoxMexSer7.Enabled = False
            GroupBoxMexSer8.Enabled = False
            GroupBoxMexSer9.Enabled = False
            GroupBoxMexSer10.Enabled = False
            GroupBoxMexSer11.Enabled = False
            GroupBoxMexSer12.Enabled = False
            GroupBoxMexSer13.Enabled = False
            GroupBoxMexSer14.Enabled = False
            GroupBoxMexSer15.Enabled = False
            GroupBoxMexSer16.Enabled = False
            GroupBoxMexSer17.Enabled = False
            GroupBoxMexSer18.Enabled = False
            GroupBoxMexSer19.Enabled = False
            GroupBoxMexSer20.Enabled = False
            Stato_Set_ripeti_rel2.Enabled = False
            GroupBox_ingressi.Enabled = False
            GroupBox_memorie.Enabled = False
            GroupBox_settori.Enabled = False
            Button_Verifica_settori.Visible = False
            Button_settore_Tutti.Visible = False
            help_tipo = "ACCESS"
        End If

        ' Only GSMSIC caps users at 8 and hides the password panel. Every other mode, including
        ' GSMACCESS, gets a limit of 1000.
        If PABX_GSM = "GSMSIC" Then
            UtentiMAX = 8
            help_tipo = "AKITA"
            Panel_PW_Bluthout.Visible = False
        Else
            UtentiMAX = 1000
        End If

        ' Runs after the mode-specific disabling above, which it may rely on.
        Call Load_IN_OUT()

        ' The schedule mask is loaded only when Orario_accessi has a selected item, that is, when
        ' Orario_Accessi returned at least one row. The call passes that item's Col2 together with
        ' the tag "Load".
        If Orario_accessi.SelectedIndex >= 0 Then
            Call Caricamento_Maschera_Orari(Orario_accessi.SelectedItem.Col2, "Load")
        End If

' Normal exit point, and the target that Errore resumes to after showing the error.
Uscita:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Uscita
    End Sub

End Class
