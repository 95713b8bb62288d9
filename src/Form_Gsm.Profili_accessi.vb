' Loads a weekly access-hours profile into a grid of per-day text boxes, switches those boxes
' between a read-only view state and an editable state, assigns the selected profile to the
' current user row, and steps through the profiles with back and forward buttons.
' Caricamento_Maschera_Orari first calls Abilitazione to clear and lock the fields, then fills
' them from the profile's data. The navigation buttons keep button_val and the selection in
' Orario_accessi in step before each reload. Caricamento_Maschera_Orari, Abilitazione and
' Button_orario_Click show any runtime error in a message box and then leave.
Imports System.Data
Imports System.Data.Odbc
Imports System.Security.Cryptography
Imports System.Math

Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gate for Button_orario_Click: while it is False, that handler changes nothing in the user
    ''' grid.
    ''' </summary>
    Dim modifica_utente As Boolean
#Region "Profili accessi"

    ' Profilo dell'accesso
    Private button_val As Integer

#Region "Orario accessi"

    ''' <summary>
    ''' Clearing comes before filling, so a column that is null leaves its box empty instead of
    ''' keeping the previous profile's value. Tipo is accepted but not read in this body.
    ''' </summary>
    Private Sub Caricamento_Maschera_Orari(ByVal Profilo As Integer, ByVal Tipo As String)
        On Error GoTo errore
        Abilitazione(True, "Load", "Orario")
        ' Only the first returned row is used. With no rows the boxes stay blank and read-only, as
        ' Abilitazione left them.
        Dim MyDT As DataTable = Orario_AccessiTableAdapter.AccessiorarioGetData(Profilo)
        If MyDT.Rows.Count > 0 Then
            If Not (IsDBNull(MyDT.Rows(0).Item("Etichetta"))) Then Etichetta_profilo_accessi.Text = MyDT.Rows(0).Item("Etichetta")
            ' For a date/time value such as 14:05:30, the "HH:mm" pattern shows 14:05 on the
            ' 24-hour clock, dropping the seconds. The same pattern is applied to each of the 28
            ' day fields below.
            If Not (IsDBNull(MyDT.Rows(0).Item("Lunedi_entrata"))) Then Lunedi_accessi_entrata.Text = Format(MyDT.Rows(0).Item("Lunedi_entrata"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Lunedi_pausa"))) Then Lunedi_accessi_pausa.Text = Format(MyDT.Rows(0).Item("Lunedi_pausa"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Lunedi_rientro"))) Then Lunedi_accessi_rientro.Text = Format(MyDT.Rows(0).Item("Lunedi_rientro"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Lunedi_uscita"))) Then Lunedi_accessi_uscita.Text = Format(MyDT.Rows(0).Item("Lunedi_uscita"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Martedi_entrata"))) Then Martedi_accessi_entrata.Text = Format(MyDT.Rows(0).Item("Martedi_entrata"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Martedi_pausa"))) Then Martedi_accessi_pausa.Text = Format(MyDT.Rows(0).Item("Martedi_pausa"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Martedi_rientro"))) Then Martedi_accessi_rientro.Text = Format(MyDT.Rows(0).Item("Martedi_rientro"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Martedi_uscita"))) Then Martedi_accessi_uscita.Text = Format(MyDT.Rows(0).Item("Martedi_uscita"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Mercoledi_entrata"))) Then Mercoledi_accessi_entrata.Text = Format(MyDT.Rows(0).Item("Mercoledi_entrata"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Mercoledi_pausa"))) Then Mercoledi_accessi_pausa.Text = Format(MyDT.Rows(0).Item("Mercoledi_pausa"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Mercoledi_rientro"))) Then Mercoledi_accessi_rientro.Text = Format(MyDT.Rows(0).Item("Mercoledi_rientro"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Mercoledi_uscita"))) Then Mercoledi_accessi_uscita.Text = Format(MyDT.Rows(0).Item("Mercoledi_uscita"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Giovedi_entrata"))) Then Giovedi_accessi_entrata.Text = Format(MyDT.Rows(0).Item("Giovedi_entrata"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Giovedi_pausa"))) Then Giovedi_accessi_pausa.Text = Format(MyDT.Rows(0).Item("Giovedi_pausa"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Giovedi_rientro"))) Then Giovedi_accessi_rientro.Text = Format(MyDT.Rows(0).Item("Giovedi_rientro"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Giovedi_uscita"))) Then Giovedi_accessi_uscita.Text = Format(MyDT.Rows(0).Item("Giovedi_uscita"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Venerdi_entrata"))) Then Venerdi_accessi_entrata.Text = Format(MyDT.Rows(0).Item("Venerdi_entrata"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Venerdi_pausa"))) Then Venerdi_accessi_pausa.Text = Format(MyDT.Rows(0).Item("Venerdi_pausa"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Venerdi_rientro"))) Then Venerdi_accessi_rientro.Text = Format(MyDT.Rows(0).Item("Venerdi_rientro"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Venerdi_uscita"))) Then Venerdi_accessi_uscita.Text = Format(MyDT.Rows(0).Item("Venerdi_uscita"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Sabato_entrata"))) Then Sabato_accessi_entrata.Text = Format(MyDT.Rows(0).Item("Sabato_entrata"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Sabato_pausa"))) Then Sabato_accessi_pausa.Text = Format(MyDT.Rows(0).Item("Sabato_pausa"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Sabato_rientro"))) Then Sabato_accessi_rientro.Text = Format(MyDT.Rows(0).Item("Sabato_rientro"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Sabato_uscita"))) Then Sabato_accessi_uscita.Text = Format(MyDT.Rows(0).Item("Sabato_uscita"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Domenica_entrata"))) Then Domenica_accessi_entrata.Text = Format(MyDT.Rows(0).Item("Domenica_entrata"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Domenica_pausa"))) Then Domenica_accessi_pausa.Text = Format(MyDT.Rows(0).Item("Domenica_pausa"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Domenica_rientro"))) Then Domenica_accessi_rientro.Text = Format(MyDT.Rows(0).Item("Domenica_rientro"), "HH:mm")
            If Not (IsDBNull(MyDT.Rows(0).Item("Domenica_uscita"))) Then Domenica_accessi_uscita.Text = Format(MyDT.Rows(0).Item("Domenica_uscita"), "HH:mm")
        End If
' Shared exit point, reached both by normal completion and by Resume after an error.
Err:
        Exit Sub
Errore:
        ' After the message, Resume Err leaves the routine, so fields after the failing one stay
        ' as Abilitazione set them.
        MsgBox(Err.Description)
        Resume Err
    End Sub

    ''' <summary>
    ''' Pulisci empties the fields, Parametro picks the view ("Load") or edit ("Modifica") state,
    ''' and Menu selects the field group; only "Orario" is handled, so any other Menu does nothing.
    ''' </summary>
    Private Sub Abilitazione(ByVal Pulisci As Boolean, ByVal Parametro As String, ByVal Menu As String)
        Dim Colore_campi As Color
        Dim Colore1_campi As Color
        Dim Colore2_campi As Color
        Dim Blocca_campi As Boolean
        On Error GoTo errore
        Select Case Menu
            Case "Orario"
                ' Clearing is separate from the state switch, so edit mode can be entered without
                ' losing the loaded values.
                If Pulisci = True Then
                    Etichetta_profilo_accessi.Text = ""
                    Lunedi_accessi_entrata.Text = ""
                    Lunedi_accessi_pausa.Text = ""
                    Lunedi_accessi_rientro.Text = ""
                    Lunedi_accessi_uscita.Text = ""
                    Martedi_accessi_entrata.Text = ""
                    Martedi_accessi_pausa.Text = ""
                    Martedi_accessi_rientro.Text = ""
                    Martedi_accessi_uscita.Text = ""
                    Mercoledi_accessi_entrata.Text = ""
                    Mercoledi_accessi_pausa.Text = ""
                    Mercoledi_accessi_rientro.Text = ""
                    Mercoledi_accessi_uscita.Text = ""
                    Giovedi_accessi_entrata.Text = ""
                    Giovedi_accessi_pausa.Text = ""
                    Giovedi_accessi_rientro.Text = ""
                    Giovedi_accessi_uscita.Text = ""
                    Venerdi_accessi_entrata.Text = ""
                    Venerdi_accessi_pausa.Text = ""
                    Venerdi_accessi_rientro.Text = ""
                    Venerdi_accessi_uscita.Text = ""
                    Sabato_accessi_entrata.Text = ""
                    Sabato_accessi_pausa.Text = ""
                    Sabato_accessi_rientro.Text = ""
                    Sabato_accessi_uscita.Text = ""
                    Domenica_accessi_entrata.Text = ""
                    Domenica_accessi_pausa.Text = ""
                    Domenica_accessi_rientro.Text = ""
                    Domenica_accessi_uscita.Text = ""
                End If
                ' With any other Parametro the locals keep their defaults: the colours stay at the
                ' empty Color and Blocca_campi is False, so the boxes end up editable.
                Select Case Parametro
                    ' View state: the save button is hidden, the edit button and profile selector
                    ' are available, and the fields get white, grey and pink backgrounds before
                    ' being locked below.
                    Case "Load"
                        Tasto_salva_accessi.Visible = False
                        Tasto_modifica_accessi.Enabled = True
                        Orario_accessi.Enabled = True
                        Colore_campi = Color.White
                        Colore1_campi = Color.LightGray
                        Colore2_campi = Color.LightPink
                        Blocca_campi = True
                    ' Edit state is the reverse. Disabling Orario_accessi keeps the selected
                    ' profile fixed while its fields are editable.
                    Case "Modifica"
                        Tasto_salva_accessi.Visible = True
                        Tasto_modifica_accessi.Enabled = False
                        Orario_accessi.Enabled = False
                        Colore_campi = Color.Beige
                        Colore1_campi = Color.Beige
                        Colore2_campi = Color.Aqua
                        Blocca_campi = False
                End Select
                ' The label uses Colore1_campi, Monday to Saturday use Colore_campi and Sunday
                ' uses Colore2_campi, so Sunday's row keeps its own colour in both states.
                Etichetta_profilo_accessi.BackColor = Colore1_campi
                Lunedi_accessi_entrata.BackColor = Colore_campi
                Lunedi_accessi_pausa.BackColor = Colore_campi
                Lunedi_accessi_rientro.BackColor = Colore_campi
                Lunedi_accessi_uscita.BackColor = Colore_campi
                Martedi_accessi_entrata.BackColor = Colore_campi
                Martedi_accessi_pausa.BackColor = Colore_campi
                Martedi_accessi_rientro.BackColor = Colore_campi
                Martedi_accessi_uscita.BackColor = Colore_campi
                Mercoledi_accessi_entrata.BackColor = Colore_campi
                Mercoledi_accessi_pausa.BackColor = Colore_campi
                Mercoledi_accessi_rientro.BackColor = Colore_campi
                Mercoledi_accessi_uscita.BackColor = Colore_campi
                Giovedi_accessi_entrata.BackColor = Colore_campi
                Giovedi_accessi_pausa.BackColor = Colore_campi
                Giovedi_accessi_rientro.BackColor = Colore_campi
                Giovedi_accessi_uscita.BackColor = Colore_campi
                Venerdi_accessi_entrata.BackColor = Colore_campi
                Venerdi_accessi_pausa.BackColor = Colore_campi
                Venerdi_accessi_rientro.BackColor = Colore_campi
                Venerdi_accessi_uscita.BackColor = Colore_campi
                Sabato_accessi_entrata.BackColor = Colore_campi
                Sabato_accessi_pausa.BackColor = Colore_campi
                Sabato_accessi_rientro.BackColor = Colore_campi
                Sabato_accessi_uscita.BackColor = Colore_campi
                Domenica_accessi_entrata.BackColor = Colore2_campi
                Domenica_accessi_pausa.BackColor = Colore2_campi
                Domenica_accessi_rientro.BackColor = Colore2_campi
                Domenica_accessi_uscita.BackColor = Colore2_campi

                ' One flag locks or unlocks the label and all 28 time boxes together.
                Etichetta_profilo_accessi.ReadOnly = Blocca_campi
                Lunedi_accessi_entrata.ReadOnly = Blocca_campi
                Lunedi_accessi_pausa.ReadOnly = Blocca_campi
                Lunedi_accessi_rientro.ReadOnly = Blocca_campi
                Lunedi_accessi_uscita.ReadOnly = Blocca_campi
                Martedi_accessi_entrata.ReadOnly = Blocca_campi
                Martedi_accessi_pausa.ReadOnly = Blocca_campi
                Martedi_accessi_rientro.ReadOnly = Blocca_campi
                Martedi_accessi_uscita.ReadOnly = Blocca_campi
                Mercoledi_accessi_entrata.ReadOnly = Blocca_campi
                Mercoledi_accessi_pausa.ReadOnly = Blocca_campi
                Mercoledi_accessi_rientro.ReadOnly = Blocca_campi
                Mercoledi_accessi_uscita.ReadOnly = Blocca_campi
                Giovedi_accessi_entrata.ReadOnly = Blocca_campi
                Giovedi_accessi_pausa.ReadOnly = Blocca_campi
                Giovedi_accessi_rientro.ReadOnly = Blocca_campi
                Giovedi_accessi_uscita.ReadOnly = Blocca_campi
                Venerdi_accessi_entrata.ReadOnly = Blocca_campi
                Venerdi_accessi_pausa.ReadOnly = Blocca_campi
                Venerdi_accessi_rientro.ReadOnly = Blocca_campi
                Venerdi_accessi_uscita.ReadOnly = Blocca_campi
                Sabato_accessi_entrata.ReadOnly = Blocca_campi
                Sabato_accessi_pausa.ReadOnly = Blocca_campi
                Sabato_accessi_rientro.ReadOnly = Blocca_campi
                Sabato_accessi_uscita.ReadOnly = Blocca_campi
                Domenica_accessi_entrata.ReadOnly = Blocca_campi
                Domenica_accessi_pausa.ReadOnly = Blocca_campi
                Domenica_accessi_rientro.ReadOnly = Blocca_campi
                Domenica_accessi_uscita.ReadOnly = Blocca_campi
        End Select

' Exit point shared with the error handler through Resume Err.
Err:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Err
    End Sub
#End Region

#End Region

#Region "Pulsanti"

    ''' <summary>
    ''' Copies the profile selected in Orario_accessi into the current Data_Utenti row: Col2, the
    ''' same value Caricamento_Maschera_Orari receives as Profilo, goes to Orario_Accessi, and Col1
    ''' goes to Etichetta.
    ''' </summary>
    Private Sub Button_orario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_orario.Click
        On Error GoTo Errore
        If modifica_utente = True Then
            If Orario_accessi.SelectedIndex > -1 Then
                ' OrElse lets the <> comparison run only on a non-null cell. A null cell is always
                ' overwritten.
                If IsDBNull(Data_Utenti.CurrentRow.Cells.Item("Orario_Accessi").Value) OrElse Data_Utenti.CurrentRow.Cells.Item("Orario_Accessi").Value <> Orario_accessi.SelectedItem.Col2 Then
                    Data_Utenti.CurrentRow.Cells.Item("Orario_Accessi").Value = Orario_accessi.SelectedItem.Col2
                    Data_Utenti.CurrentRow.Cells.Item("Etichetta").Value = Orario_accessi.SelectedItem.Col1
                    ' The notice appears only when a value was written. Re-selecting the profile
                    ' the row already has writes nothing and shows nothing.
                    MessaggioComunicazione("Profilo Orario Modificato !!!", False, True, 2000)
                End If
            End If
        End If
' Errors, for example from a missing current row, end here after the message box.
Err:
        Exit Sub

Errore:
        MsgBox(Err.Description)
        Resume Err
    End Sub
    ''' <summary>
    ''' There is no error handler here, so errors raised in this handler before
    ''' Caricamento_Maschera_Orari is called are not caught by it.
    ''' </summary>
    Private Sub Button_indietro_prof_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_indietro_prof.Click
        ' button_val moves within 0 and the last index of Orario_accessi. Going back stops at
        ' index 0.
        If button_val > 0 And button_val < Orario_accessi.Items.Count Then
            ' Example with three profiles: button_val 2 becomes 1.
            button_val = button_val - 1
            ' SelectedIndex must be set before the load, because the load reads its key from
            ' SelectedItem.
            Orario_accessi.SelectedIndex = button_val
            ' The reload also puts the fields back into the locked view state through
            ' Abilitazione.
            Caricamento_Maschera_Orari(Orario_accessi.SelectedItem.Col2, "")
        End If
    End Sub
    ''' <summary>
    ''' If the list holds fewer items than button_val, both this test and the back test fail, so
    ''' neither button moves until button_val is back in range.
    ''' </summary>
    Private Sub Button_avanti_prof_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_avanti_prof.Click
        ' Going forward stops at the last index of Orario_accessi, which is the upper end of the
        ' range also used for going back.
        If button_val >= 0 And button_val < Orario_accessi.Items.Count - 1 Then
            ' Example with three profiles: 1 becomes 2, and at 2 the test 2 < 2 fails, so the
            ' button stops there.
            button_val = button_val + 1
            ' Selection is updated first for the same reason as in the back button.
            Orario_accessi.SelectedIndex = button_val
            ' Each step reloads the whole grid, so unsaved edits in the fields are replaced by the
            ' stored values of the newly selected profile.
            Caricamento_Maschera_Orari(Orario_accessi.SelectedItem.Col2, "")
        End If
    End Sub
#End Region

End Class
