''' <summary>
''' Implements a borderless-style main menu window that the user drags with the left mouse button,
''' shows the date and a clock, prepares the working folders and the Dati.mdb connection string on
''' load, and opens the feature forms from its buttons. The drag works through the MouseDown,
''' MouseMove and MouseUp handlers, which share isMouseDown and mouseOffset. Load must run first,
''' because it creates the BackgroundWorker bw that every progress-bar click handler starts and
''' cancels. Those handlers set the shared PABX_GSM value, move Barra over the clicked button, run
''' bw, reset and show the bar, then open the target form.
''' </summary>
Public Class Form_Menu

    ''' <summary>
    ''' Set on a left-button press and cleared on a left-button release; while it is True, each
    ''' MouseMove repositions the form.
    ''' </summary>
    Private isMouseDown As Boolean = False

    ''' <summary>
    ''' Holds the negated client coordinates of the press point, so adding it to the screen cursor
    ''' position keeps that point under the cursor.
    ''' </summary>
    Private mouseOffset As Point
    Private Sub Form_Menu_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown

        On Error GoTo Fine

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Example: a press at client point (30, 10) stores (-30, -10).
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If

Fine:
        Exit Sub
ERR1:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    ''' <summary>
    ''' Moves the form only between a left press and a left release; otherwise mouse movement has no
    ''' effect.
    ''' </summary>
    Private Sub Form_Menu_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

        On Error GoTo Fine

        If isMouseDown Then
            ' Get the new location and then Then subtract the
            ' control's internal location

            Dim newLocation As Point = MousePosition
            ' Example: with the cursor at screen (500, 300) and offset (-30, -10), the form moves
            ' to (470, 290), so the grabbed point stays under the cursor.
            newLocation.Offset(mouseOffset.X, mouseOffset.Y)
            Me.Location = newLocation
        End If

Fine:
        Exit Sub
ERR1:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    Private Sub Form_Menu_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp

        On Error GoTo Fine

        ' Only a left-button release ends the drag, so releasing another button during a drag
        ' leaves it running.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            isMouseDown = False
        End If

Fine:
        Exit Sub
ERR1:
        MsgBox(Err.Description)
        Resume Fine
    End Sub
    ''' <summary>
    ''' Creates bw before any click handler can run; the click handlers dereference bw and would
    ''' fail if it were still Nothing.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error GoTo fine

        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = True

        'CONFIGURAZIONI DI BACKGROUND WORKER

        bw = New System.ComponentModel.BackgroundWorker
        bw.WorkerReportsProgress = True
        bw.WorkerSupportsCancellation = True

        ' Handlers are attached with AddHandler rather than Handles because bw is created at run
        ' time instead of being a designer field.
        AddHandler bw.DoWork, AddressOf BackgroundWorker1_DoWork
        AddHandler bw.ProgressChanged, AddressOf BackgroundWorker1_ProgressChanged
        AddHandler bw.RunWorkerCompleted, AddressOf BackgroundWorker1_RunWorkerCompleted


        Utenti.Visible = True
        Scenari.Visible = True
        Sicurezza.Visible = True
        Archivi.Visible = True
        Settaggio.Visible = True
        Controllo.Visible = True
        Citotel.Visible = True
        Pabx.Visible = True
        Gsm.Visible = True
        ParametriSW.Visible = True
        PictureBox_menu.Visible = True
        ' Formats today's date with the long date pattern of the current culture.
        Data_testo.Text = Date.Today.ToLongDateString


        '' * * * * * ASSOCIO IL DATABASE DATI.MDB * * * * * * * 
        Associa_DataBase()

Fine:
        Exit Sub
ERR1:
        MsgBox(Err.Description)
        Resume Fine
    End Sub
    ''' <summary>
    ''' Creates the folder tree under c:\swvimag\Domotecnico if it is missing, then builds a Jet
    ''' OLEDB connection string for Dati.mdb and stores it in the application settings.
    ''' </summary>
    Sub Associa_DataBase()

        On Error GoTo ERR1

        Dim mioDirectory, strProvider, stringaIN As String

        mioDirectory = "c:\swvimag\Domotecnico"
        ' MkDir raises an error on an existing folder, so each MkDir needs this check.
        If Not IO.Directory.Exists(mioDirectory) Then
            MkDir(mioDirectory)
        End If

        mioDirectory = "c:\swvimag\Domotecnico\Proget\Gsmcontrol"
        If Not IO.Directory.Exists(mioDirectory) Then
            MkDir(mioDirectory)
        End If

        mioDirectory = "c:\swvimag\Domotecnico\Proget\Gsmaccess"
        If Not IO.Directory.Exists(mioDirectory) Then
            MkDir(mioDirectory)
        End If

        mioDirectory = "c:\swvimag\Domotecnico\Proget\Gsmcitotel"
        If Not IO.Directory.Exists(mioDirectory) Then
            MkDir(mioDirectory)
        End If

        mioDirectory = "c:\swvimag\Domotecnico\Proget\Pabxcitotel"
        If Not IO.Directory.Exists(mioDirectory) Then
            MkDir(mioDirectory)
        End If

        mioDirectory = "c:\swvimag\Domotecnico\Proget\Domocontrol"
        If Not IO.Directory.Exists(mioDirectory) Then
            MkDir(mioDirectory)
        End If
        ' Dati.mdb is looked up in the current working directory, so starting the program from
        ' another folder makes this check fail.
        stringaIN = System.IO.Directory.GetCurrentDirectory() & "\Dati.mdb"
        If My.Computer.FileSystem.FileExists(stringaIN) Then
            strProvider = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & stringaIN & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
            ' Writes the connection string into the DatiConnectionString setting at run time,
            ' replacing whatever value it held before.
            My.Settings("DatiConnectionString") = strProvider

        Else
            MsgBox("File non Trovato !!!")

            ' Without the database the menu closes right after the message, even though it is
            ' still inside Load.
            Me.Close()
        End If


Fine:
        Exit Sub
ERR1:
        MsgBox(Err.Description)
        Resume Fine
    End Sub
    ' questa sub serve per passare al thread la percentuale di completamento le soglie minv e max
    '    indicano quando fascia di percentuale devo rappresentare
    '    la variabile corr_val indice_corrente_max  ci fanno ottenere il valore di % 
    '    la variabile iindice_corrente_max indica quanto durera' la barra di progresso 
    '                                    per completarsi ( valore in percentuale)
    '                     max percentuale - min percentuale / indice corrente max 

    Private Sub Aggiorna_Barra(ByRef Indicatore As System.Windows.Forms.ProgressBar, ByVal min_percentuale As Integer, ByVal max_percentuale As Integer, ByVal indice_corrente As Integer, ByVal indice_corrente_max As Integer)

        On Error GoTo fine

        ' Maps indice_corrente out of indice_corrente_max onto the min..max percentage band.
        ' Example: with min 20, max 60, index 3 of 4, the result is 0.75 × 40 + 20 = 50. The "/"
        ' performs floating-point division, and the result is rounded when it is assigned to
        ' Value.
        Indicatore.Value = (indice_corrente / indice_corrente_max) * (max_percentuale - min_percentuale) + min_percentuale

fine:
        Exit Sub
ERR1:
        MsgBox(Err.Description)
        Resume fine

    End Sub
    ''' <summary>
    ''' Polls every 10 ms and ends on a cancellation request, when Barra reaches 100, or when Barra
    ''' is hidden, whichever comes first.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

        'questo ciclo viene letto e visuallizzato 
        Do

            If bw.CancellationPending Then

                'devo annullare la procedura 
                e.Cancel = True
                Exit Do

            End If

            'scateno la running
            System.Threading.Thread.Sleep(10)

            ' Reaching 100 ends the loop, which raises RunWorkerCompleted and hides the bar.
            If Barra.Value = 100 Then
                'SE IL VALORE DELLA % E' A 100 MI FERMO E CHE SCATENA LA CHIUSURA AUTOMATICA
                Exit Do

            End If
        Loop While Barra.Visible

    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        ' Passes the 0–100 percentage straight through (min 0, max 100, index out of 100), then
        ' pumps the message queue so the bar repaints.
        Aggiorna_Barra(Barra, 0, 100, e.ProgressPercentage, 100)
        System.Windows.Forms.Application.DoEvents()

    End Sub
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' nascondi la percentuale 
        Barra.Visible = False
        System.Windows.Forms.Application.DoEvents()
        ' Normally the worker is no longer busy once it has completed, so this cancel acts only as
        ' a guard.
        If bw.IsBusy Then
            bw.CancelAsync()

        End If
    End Sub
    ''' <summary>
    ''' Sets PABX_GSM to GSMACCESS and opens Form_Gsm, showing the progress bar over the Gsm button
    ''' while the form is created.
    ''' </summary>
    Private Sub Gsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gsm.Click

        On Error GoTo Fine
        PABX_GSM = "GSMACCESS"
        Barra.Location = New System.Drawing.Point(Gsm.Location.X, Gsm.Location.Y)

        ' RunWorkerAsync throws if the worker is already running, so a second quick click reuses
        ' the running loop.
        If Not bw.IsBusy Then
            bw.RunWorkerAsync()

        End If
        'azzero percentuale 
        Barra.Value = 0
        Barra.Visible = True
        ' DoEvents lets the bar paint before the possibly slow creation and display of the next
        ' form.
        System.Windows.Forms.Application.DoEvents()
        ' Show returns without waiting, so execution falls into Fine, which hides the bar again
        ' and cancels the worker; the bar is visible only while the form is being opened.
        Form_Gsm.Show()


Fine:
        Barra.Visible = False

        If bw.IsBusy Then
            bw.CancelAsync()
        End If


        Exit Sub
ERR1:
        MsgBox(Err.Description)
        Resume Fine
    End Sub
    ''' <summary>
    ''' Sets PABX_GSM to GSMVOX and opens Form_Citofonia; Pabx_Click opens the same form with a
    ''' different PABX_GSM value.
    ''' </summary>
    Private Sub Citotel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Citotel.Click

        On Error GoTo Fine
        PABX_GSM = "GSMVOX"
        Barra.Location = New System.Drawing.Point(Citotel.Location.X, Citotel.Location.Y)

        If Not bw.IsBusy Then
            bw.RunWorkerAsync()

        End If
        'azzero percentuale 
        Barra.Value = 0
        Barra.Visible = True
        System.Windows.Forms.Application.DoEvents()

        Form_Citofonia.Show()


Fine:
        Barra.Visible = False

        If bw.IsBusy Then
            bw.CancelAsync()
        End If
        Exit Sub
ERR1:
        MsgBox(Err.Description)
        Resume Fine
    End Sub
    Private Sub Esci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Esci.Click

        On Error GoTo Fine

        Me.Close()

Fine:
        Exit Sub
ERR1:
        MsgBox(Err.Description)
        Resume Fine
    End Sub
    Private Sub Sicurezza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sicurezza.Click
        On Error GoTo Fine
        ' Opens the same Form_Gsm as Gsm_Click but with PABX_GSM set to GSMSIC.
        PABX_GSM = "GSMSIC"
        Barra.Location = New System.Drawing.Point(Sicurezza.Location.X, Sicurezza.Location.Y)
        If Not bw.IsBusy Then
            bw.RunWorkerAsync()
        End If
        'azzero percentuale 
        Barra.Value = 0
        Barra.Visible = True
        System.Windows.Forms.Application.DoEvents()
        Form_Gsm.Show()
Fine:
        Barra.Visible = False

        If bw.IsBusy Then
            bw.CancelAsync()
        End If

        Exit Sub
ERR1:
        MsgBox(Err.Description)
        Resume Fine

    End Sub

    Private Sub Settaggio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settaggio.Click

    End Sub
    Private Sub Pabx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pabx.Click

        On Error GoTo Fine
        ' Opens Form_Citofonia like Citotel_Click but with PABX_GSM set to PABXVOX.
        PABX_GSM = "PABXVOX"
        Barra.Location = New System.Drawing.Point(Pabx.Location.X, Pabx.Location.Y)

        If Not bw.IsBusy Then
            bw.RunWorkerAsync()

        End If
        'azzero percentuale 
        Barra.Value = 0
        Barra.Visible = True
        System.Windows.Forms.Application.DoEvents()
        Form_Citofonia.Show()


Fine:
        Barra.Visible = False

        If bw.IsBusy Then
            bw.CancelAsync()
        End If

        Exit Sub
ERR1:
        MsgBox(Err.Description)
        Resume Fine

    End Sub
    Private Sub Archivi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Archivi.Click

        On Error GoTo ERR1
        ' Opens Form_Programmatore with no progress bar and no change to PABX_GSM.
        Form_Programmatore.Show()
Fine:

        Exit Sub
ERR1:
        MsgBox(Err.Description)
        Resume Fine

    End Sub
    Private Sub Scenari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Scenari.Click

    End Sub
    Private Sub Utenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Utenti.Click

    End Sub
    Private Sub Timer_ora_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_ora.Tick

        On Error GoTo Fine
        ' TimeString has the form HH:mm:ss, so its first five characters give hours and minutes;
        ' for example "14:05:33" becomes "14:05".
        Testo_ora.Text = Mid(TimeString, 1, 5)

Fine:
        Exit Sub
ERR1:
        MsgBox(Err.Description)
        Resume Fine

    End Sub
    ''' <summary>
    ''' Leaves PABX_GSM unchanged, sets modifica_database to False before Form_MappeNodi opens, and
    ''' starts the bar at 40 instead of 0.
    ''' </summary>
    Private Sub Controllo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Controllo.Click

        On Error GoTo Fine

        Barra.Location = New System.Drawing.Point(Controllo.Location.X, Controllo.Location.Y)

        If Not bw.IsBusy Then
            bw.RunWorkerAsync()

        End If
        'azzer percentuale 
        Barra.Value = 40
        Barra.Visible = True
        modifica_database = False

        System.Windows.Forms.Application.DoEvents()

        Form_MappeNodi.Show()

Fine:
        Barra.Visible = False

        If bw.IsBusy Then
            bw.CancelAsync()
        End If
        Exit Sub
ERR1:
        MsgBox(Err.Description)
        Resume Fine

    End Sub
    Private Sub ParametriSW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametriSW.Click
        ' ShowDialog is modal, so the menu is blocked until Form_info is closed.
        Form_info.ShowDialog()
    End Sub
    Private Sub Button_riduci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_riduci.Click
        Me.WindowState = FormWindowState.Minimized

    End Sub
    Private Sub Esci_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Esci.MouseEnter
        ' Swaps the button image on hover by loading a file from Resources under the current
        ' directory; each enter and leave loads a new Image from disk.
        Esci.BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/EsciR.png")

    End Sub
    Private Sub Esci_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Esci.MouseLeave
        Esci.BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/EsciN.png")

    End Sub
End Class
