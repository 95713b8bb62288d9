' Deletes a user from the Personale table and rebinds every combo, search box and label that lists
' users, and writes the GSM input, output and message-action settings back to the database. Each
' save routine finds the typed DataSet row by the ID held in a form-level table (tabella_IN,
' tabella_OUT or tabella_mex_azioni_interne), copies values in from that table or from form
' controls, then runs Validate, Update and Fill and replaces the form-level table with fresh
' GetData output. Only the save routines set modifica_database to True, and only when no runtime
' error occurs. The 64 phone combos form one array in which slot 8*(input-1)+(position-1) holds
' Telefono<position>IN_<input>.
Imports System.ComponentModel
Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    #Region "FUNZIONI GENERALI"
#Region "DICHIARAZIONI"

#End Region
 
#Region "ELIMINA RECORD"
    ''' <summary>
    ''' Deletes the user selected in Data_Utenti after a Yes/No prompt, then reloads the user table
    ''' and rebinds the 64 phone combos, the eight user labels and both search combos. The rebinding
    ''' after the prompt runs on both answers. Nothing happens when the grid has no rows.
    ''' </summary>
    Public Sub Elimina()
        On Error GoTo Fine
        'Elimina Utente
        Dim ANS As String
        Dim Valore As Integer
        Dim riga As DatiDataSet.PersonaleRow
        ' Flat list of the 64 phone combos. Example: slot 18 = 8*2+3-1 is Telefono3IN_3, position
        ' 3 of input 3.
        Dim TA_IN(63) As MTGCComboBox
        Dim Out As Integer
        Dim nw As DataRow
        Dim Tabella_tel As New DataTable
        Dim Tabella_utenti_mem As New DataTable
        ' Becomes True only after the handlers are detached, so the error handler knows whether it
        ' must jump to Riattacca to attach them again.
        Dim Gestori_Staccati As Boolean = False
        Dim TBX_Text(7) As TextBox
        TBX_Text = New TextBox() {TextUt1, TextUt2, TextUt3, TextUt4, TextUt5, TextUt6, TextUt7, TextUt8}
        TA_IN = New MTGCComboBox() {Telefono1IN_1, Telefono2IN_1, Telefono3IN_1, Telefono4IN_1, Telefono5IN_1, Telefono6IN_1, Telefono7IN_1, Telefono8IN_1, _
                                    Telefono1IN_2, Telefono2IN_2, Telefono3IN_2, Telefono4IN_2, Telefono5IN_2, Telefono6IN_2, Telefono7IN_2, Telefono8IN_2, _
                                    Telefono1IN_3, Telefono2IN_3, Telefono3IN_3, Telefono4IN_3, Telefono5IN_3, Telefono6IN_3, Telefono7IN_3, Telefono8IN_3, _
                                    Telefono1IN_4, Telefono2IN_4, Telefono3IN_4, Telefono4IN_4, Telefono5IN_4, Telefono6IN_4, Telefono7IN_4, Telefono8IN_4, _
                                    Telefono1IN_5, Telefono2IN_5, Telefono3IN_5, Telefono4IN_5, Telefono5IN_5, Telefono6IN_5, Telefono7IN_5, Telefono8IN_5, _
                                    Telefono1IN_6, Telefono2IN_6, Telefono3IN_6, Telefono4IN_6, Telefono5IN_6, Telefono6IN_6, Telefono7IN_6, Telefono8IN_6, _
                                    Telefono1IN_7, Telefono2IN_7, Telefono3IN_7, Telefono4IN_7, Telefono5IN_7, Telefono6IN_7, Telefono7IN_7, Telefono8IN_7, _
                                    Telefono1IN_8, Telefono2IN_8, Telefono3IN_8, Telefono4IN_8, Telefono5IN_8, Telefono6IN_8, Telefono7IN_8, Telefono8IN_8}
        ANS = "Vuoi eliminare dall'archivio"
        Data_Utenti.Focus()
        If Data_Utenti.RowCount > 0 Then
            ' The Interno_Gsm = 0 user is refused before any handler is removed, so this Exit Sub
            ' needs no reattach.
            If Data_Utenti.CurrentRow.Cells("Interno_Gsm").Value = 0 Then
                MessaggioComunicazione("Utente <0> Di stistema non puoi Eliminare !!!", False, True, 3000)
                Exit Sub
            End If
            ' Handlers stay detached while the grid and combos are rebound, so reloading data and
            ' setting SelectedIndex do not run the selection and cell handlers. They are attached
            ' again at the end, or in the error handler if a runtime error occurs.
            RemoveHandler Telefono_Ricerca.SelectedIndexChanged, AddressOf Telefono_Ricerca_SelectedIndexChanged
            RemoveHandler Ricerca_Numero.SelectedIndexChanged, AddressOf Ricerca_Numero_SelectedIndexChanged
            RemoveHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
            RemoveHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged
            RemoveHandler Data_Utenti.CellFormatting, AddressOf Data_Utenti_CellFormatting
            ' Set right after the last RemoveHandler. An error before this point resumes at Esci,
            ' and one after it resumes at Riattacca.
            Gestori_Staccati = True
            ANS = ANS & " " & Data_Utenti.CurrentRow.Cells("Telefono").Value & "-" & Data_Utenti.CurrentRow.Cells("Intestazione").Value & " ?"
            ' DefaultButton2 makes No the default, so pressing Enter cancels the delete.
            Valore = MsgBoxStyle.DefaultButton2 + _
             MsgBoxStyle.YesNo + MsgBoxStyle.Question
            Select Case MsgBox(ANS & " ?", Valore, "Decidi")
                Case MsgBoxResult.No
                    MessaggioComunicazione(" Operazione Annullata !!!", False, True, 3000)
                Case MsgBoxResult.Yes

                    Barra_parameter.Value = 0
                    Barra_parameter.Visible = True
                    ' The dataset row is found by the grid row's ID_Personale. It is not found by
                    ' the grid's position, because the grid is bound to a separate table.
                    riga = DatiDataSet.Personale.FindByID_Personale(Data_Utenti.CurrentRow.Cells("ID_Personale").Value)
                    ' Delete only marks the row. Update sends the deletion to the database, and
                    ' Fill then reloads Personale so later FindByID_Personale calls see current
                    ' data.
                    riga.Delete()
                    Me.Validate()
                    Me.PersonaleTableAdapter.Update(Me.DatiDataSet.Personale)
                    Me.PersonaleTableAdapter.Fill(Me.DatiDataSet.Personale)
                    MessaggioComunicazione("Dato Eliminato dall'archivio !", False, True, 2000)
                    RemoveHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
                    RemoveHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged
                    ' The grid is rebound to a freshly fetched user table so that the deleted user
                    ' disappears from it.
                    Me.tabella_utenti = Me.PersonaleTableAdapter.Utenti_Gsm_GetDataBy()
                    Me.Utenti.DataSource = Me.tabella_utenti
                    Me.Data_Utenti.DataSource = Me.Utenti
                    Tabella_tel = PersonaleTableAdapter.UtentiRotoloGsm_GetBy()
                    ' A placeholder row is inserted at index 0. SelectedIndex 0 therefore means
                    ' "no user", which matches the save code, where only an index above 0 counts
                    ' as a choice.
                    nw = Tabella_tel.NewRow
                    nw("Telefono") = "---"
                    nw("Intestazione") = "Nessun Utente"
                    Tabella_tel.Rows.InsertAt(nw, 0)
                    For Out = 0 To 7
                        Me.UtentiSMS(Out) = True
                        For ut As Integer = 1 To 8
                            ' Each combo is cleared and bound to the same Tabella_tel. Its third
                            ' column, ID_Personale, is the value member.
                            TA_IN(8 * Out + ut - 1).Text = ""
                            TA_IN(8 * Out + ut - 1).Items.Clear()
                            TA_IN(8 * Out + ut - 1).LoadingType = 1
                            TA_IN(8 * Out + ut - 1).SourceDataString() = New String() {"Telefono", "Intestazione", "ID_Personale"}
                            TA_IN(8 * Out + ut - 1).SourceDataTable = Tabella_tel
                            TA_IN(8 * Out + ut - 1).ValueMember = "ID_Personale"
                            TA_IN(8 * Out + ut - 1).BackColor = Color.LightBlue
                            ' Row Out of tabella_IN holds input Out+1. Column "Sms" & ut names
                            ' Sms1 to Sms8, so with Out=0 and ut=2 slot 1 is set from row 0, Sms2.
                            If Not IsDBNull(tabella_IN.Rows(Out).Item("Sms" & Format(ut, ""))) Then
                                ' SelectedValue is matched against ID_Personale. A stored ID of a
                                ' user who still exists reselects that user.
                                TA_IN(8 * Out + ut - 1).SelectedValue = CStr(tabella_IN.Rows(Out).Item("Sms" & Format(ut, "")))
                            Else
                                ' A null SMS entry falls back to the "---" placeholder.
                                TA_IN(8 * Out + ut - 1).SelectedIndex = 0
                            End If
                            ChangeProgBarColor(Me.Barra_parameter, ProgressBarColor.Yellow)
                            Aggiorna_Barra(Me.Barra_parameter, 0, 100, Out + 1 * ut, 56)
                        Next
                    Next
                    MessaggioComunicazione(" Campi Tel e Sms Aggiornati !! ", False, True, 3000)
            End Select
            ' Runs after both Yes and No, so the eight user labels always reflect the current
            ' database. A label stays empty when the query returns Nothing for that position.
            For Out = 0 To 7
                TBX_Text(Out).Text = ""
                If Not IsNothing(PersonaleTableAdapter.Restituisce_intestazione_GSM(Out + 1)) Then
                    TBX_Text(Out).Text = PersonaleTableAdapter.Restituisce_intestazione_GSM(Out + 1)
                End If
            Next
            Telefono_Ricerca.Text = ""
            Telefono_Ricerca.Items.Clear()
            Telefono_Ricerca.LoadingType = 1
            Telefono_Ricerca.SourceDataString() = New String() {"Telefono", "Intestazione", "ID_Personale"}
            Telefono_Ricerca.SourceDataTable = tabella_utenti
            Telefono_Ricerca.ValueMember = "ID_Personale"
            ' Index -1 leaves the search combo empty. Because the handler is detached, the change
            ' fires no selection logic.
            Telefono_Ricerca.SelectedIndex = -1
            ' The admin list gets its own placeholder at index 0. Only Telefono is filled, so its
            ' ID_Personale and Intestazione stay at the row's defaults.
            Tabella_utenti_mem = PersonaleTableAdapter.Utenti_AdminGetDataBy()
            nw = Tabella_utenti_mem.NewRow

            nw("Telefono") = "Nessun Numero"
            Tabella_utenti_mem.Rows.InsertAt(nw, 0)
            Ricerca_Numero.Text = ""
            Ricerca_Numero.Items.Clear()
            Ricerca_Numero.LoadingType = 1
            Ricerca_Numero.SourceDataString() = New String() {"Telefono", "Intestazione", "ID_Personale"}
            Ricerca_Numero.SourceDataTable = Tabella_utenti_mem

            Ricerca_Numero.ValueMember = "ID_Personale"
            Ricerca_Numero.SelectedIndex = -1
            Barra_parameter.Visible = False
' Target of Resume Riattacca. The error path reattaches the same five handlers as the normal path.
Riattacca:
            AddHandler Telefono_Ricerca.SelectedIndexChanged, AddressOf Telefono_Ricerca_SelectedIndexChanged
            AddHandler Ricerca_Numero.SelectedIndexChanged, AddressOf Ricerca_Numero_SelectedIndexChanged
            AddHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
            AddHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged
            AddHandler Data_Utenti.CellFormatting, AddressOf Data_Utenti_CellFormatting
        End If

Esci:
        Exit Sub
' Any runtime error shows Err.Description and then resumes at Riattacca or Esci, depending on
' Gestori_Staccati.
Fine:
        MsgBox(Err.Description)
        If Gestori_Staccati Then Resume Riattacca
        Resume Esci
    End Sub
#End Region

 
#End Region
#Region "FUNZIONI DEDICATE"
  
 
#End Region
#Region "COMPORTAMENTO PROGRAMMA"
    
#Region "SALVA DATI"
    ''' <summary>
    ''' Saves one input, where Canale is 1-based (1 to 8) and indexes tabella_IN row Canale-1. Tipo
    ''' "INGRESSI" copies the flag and sector columns from tabella_IN, while "SMS" and "FONIA" read
    ''' the eight combos of that input. Any other Tipo changes no field but still runs the update.
    ''' </summary>
    Private Sub Salva_Database_Ingressi(ByVal Canale As Integer, ByVal Tipo As String)
        On Error GoTo Fine
        Dim Articolo As DatiDataSet.Gsm_IngressiRow
        Dim riga1 As DatiDataSet.Sicurezza_IngressiRow
        Dim TA_IN(63) As MTGCComboBox
        Dim TBX_Text(7) As TextBox
        TBX_Text = New TextBox() {TextBox_Et_1, TextBox_Et_2, TextBox_Et_3, TextBox_Et_4, TextBox_Et_5, _
                                    TextBox_Et_6, TextBox_Et_7, TextBox_Et_8}
        TA_IN = New MTGCComboBox() {Telefono1IN_1, Telefono2IN_1, Telefono3IN_1, Telefono4IN_1, Telefono5IN_1, Telefono6IN_1, Telefono7IN_1, Telefono8IN_1, _
                                    Telefono1IN_2, Telefono2IN_2, Telefono3IN_2, Telefono4IN_2, Telefono5IN_2, Telefono6IN_2, Telefono7IN_2, Telefono8IN_2, _
                                    Telefono1IN_3, Telefono2IN_3, Telefono3IN_3, Telefono4IN_3, Telefono5IN_3, Telefono6IN_3, Telefono7IN_3, Telefono8IN_3, _
                                    Telefono1IN_4, Telefono2IN_4, Telefono3IN_4, Telefono4IN_4, Telefono5IN_4, Telefono6IN_4, Telefono7IN_4, Telefono8IN_4, _
                                    Telefono1IN_5, Telefono2IN_5, Telefono3IN_5, Telefono4IN_5, Telefono5IN_5, Telefono6IN_5, Telefono7IN_5, Telefono8IN_5, _
                                    Telefono1IN_6, Telefono2IN_6, Telefono3IN_6, Telefono4IN_6, Telefono5IN_6, Telefono6IN_6, Telefono7IN_6, Telefono8IN_6, _
                                    Telefono1IN_7, Telefono2IN_7, Telefono3IN_7, Telefono4IN_7, Telefono5IN_7, Telefono6IN_7, Telefono7IN_7, Telefono8IN_7, _
                                    Telefono1IN_8, Telefono2IN_8, Telefono3IN_8, Telefono4IN_8, Telefono5IN_8, Telefono6IN_8, Telefono7IN_8, Telefono8IN_8}

        ' The row to save is found in DatiDataSet.Gsm_Ingressi by the ID taken from tabella_IN,
        ' which is a separate table. Edits made in tabella_IN reach the database only through
        ' these copies.
        Articolo = DatiDataSet.Gsm_Ingressi.FindByID_Ingressi(tabella_IN.Rows(Canale - 1).Item("ID_Ingressi"))
        Select Case Tipo
            Case "INGRESSI"
                Articolo.Escluso = tabella_IN.Rows(Canale - 1).Item("Escluso")
                Articolo.Abilita_mex_off = tabella_IN.Rows(Canale - 1).Item("Abilita_mex_off")
                Articolo.Abilita_mex_on = tabella_IN.Rows(Canale - 1).Item("Abilita_mex_on")
                Articolo.Ingresso_Tipo = tabella_IN.Rows(Canale - 1).Item("Ingresso_Tipo")
                Articolo.Invio_fonia = tabella_IN.Rows(Canale - 1).Item("Invio_Fonia")
                Articolo.Invio_Mex = tabella_IN.Rows(Canale - 1).Item("Invio_Mex")
                Articolo.Settore1 = tabella_IN.Rows(Canale - 1).Item("Settore1")
                Articolo.Settore2 = tabella_IN.Rows(Canale - 1).Item("Settore2")
                Articolo.Settore3 = tabella_IN.Rows(Canale - 1).Item("Settore3")
                Articolo.Settore4 = tabella_IN.Rows(Canale - 1).Item("Settore4")
                Articolo.Invio_Out1 = tabella_IN.Rows(Canale - 1).Item("Invio_Out1")
                Articolo.Invio_Out2 = tabella_IN.Rows(Canale - 1).Item("Invio_Out2")
                Articolo.Preallarme = tabella_IN.Rows(Canale - 1).Item("Preallarme")
            ' For Canale=3 the combos are slots 16 to 23 (Telefono1IN_3 to Telefono8IN_3). Col3 is
            ' the third SourceDataString column, ID_Personale.
            Case "SMS"
                'Salva Sms
                If TA_IN(8 * (Canale - 1)).SelectedIndex > 0 Then
                    Articolo.Item("Sms1") = TA_IN(8 * (Canale - 1)).SelectedItem.Col3
                Else
                    ' An unset position is stored as DBNull for Sms1 but as 0 for Sms2 to Sms8.
                    Articolo.Item("Sms1") = System.DBNull.Value
                End If
                If TA_IN(8 * (Canale - 1) + 1).SelectedIndex > 0 Then
                    Articolo.Sms2 = TA_IN(8 * (Canale - 1) + 1).SelectedItem.Col3
                Else
                    Articolo.Sms2 = 0
                End If
                If TA_IN(8 * (Canale - 1) + 2).SelectedIndex > 0 Then
                    Articolo.Sms3 = TA_IN(8 * (Canale - 1) + 2).SelectedItem.Col3
                Else
                    Articolo.Sms3 = 0
                End If
                If TA_IN(8 * (Canale - 1) + 3).SelectedIndex > 0 Then
                    Articolo.Sms4 = TA_IN(8 * (Canale - 1) + 3).SelectedItem.Col3
                Else
                    Articolo.Sms4 = 0
                End If
                If TA_IN(8 * (Canale - 1) + 4).SelectedIndex > 0 Then
                    Articolo.Sms5 = TA_IN(8 * (Canale - 1) + 4).SelectedItem.Col3
                Else
                    Articolo.Sms5 = 0
                End If
                If TA_IN(8 * (Canale - 1) + 5).SelectedIndex > 0 Then
                    Articolo.Sms6 = TA_IN(8 * (Canale - 1) + 5).SelectedItem.Col3
                Else
                    Articolo.Sms6 = 0
                End If
                If TA_IN(8 * (Canale - 1) + 6).SelectedIndex > 0 Then
                    Articolo.Sms7 = TA_IN(8 * (Canale - 1) + 6).SelectedItem.Col3
                Else
                    Articolo.Sms7 = 0
                End If
                If TA_IN(8 * (Canale - 1) + 7).SelectedIndex > 0 Then
                    Articolo.Sms8 = TA_IN(8 * (Canale - 1) + 7).SelectedItem.Col3
                Else
                    Articolo.Sms8 = 0
                End If
            ' FONIA reads the same eight combos as SMS. The only difference is that it writes Tel1
            ' to Tel8, with 0 for a placeholder selection.
            Case "FONIA"
                'Salva Telefoni
                If TA_IN(8 * (Canale - 1)).SelectedIndex > 0 Then
                    Articolo.Tel1 = TA_IN(8 * (Canale - 1)).SelectedItem.Col3
                Else
                    Articolo.Tel1 = 0
                End If
                If TA_IN(8 * (Canale - 1) + 1).SelectedIndex > 0 Then
                    Articolo.Tel2 = TA_IN(8 * (Canale - 1) + 1).SelectedItem.Col3

                Else
                    Articolo.Tel2 = 0
                End If
                If TA_IN(8 * (Canale - 1) + 2).SelectedIndex > 0 Then
                    Articolo.Tel3 = TA_IN(8 * (Canale - 1) + 2).SelectedItem.Col3
                Else
                    Articolo.Tel3 = 0
                End If
                If TA_IN(8 * (Canale - 1) + 3).SelectedIndex > 0 Then
                    Articolo.Tel4 = TA_IN(8 * (Canale - 1) + 3).SelectedItem.Col3
                Else
                    Articolo.Tel4 = 0
                End If
                If TA_IN(8 * (Canale - 1) + 4).SelectedIndex > 0 Then
                    Articolo.Tel5 = TA_IN(8 * (Canale - 1) + 4).SelectedItem.Col3
                Else
                    Articolo.Tel5 = 0
                End If
                If TA_IN(8 * (Canale - 1) + 5).SelectedIndex > 0 Then
                    Articolo.Tel6 = TA_IN(8 * (Canale - 1) + 5).SelectedItem.Col3
                Else
                    Articolo.Tel6 = 0
                End If
                If TA_IN(8 * (Canale - 1) + 6).SelectedIndex > 0 Then
                    Articolo.Tel7 = TA_IN(8 * (Canale - 1) + 6).SelectedItem.Col3
                Else
                    Articolo.Tel7 = 0
                End If
                If TA_IN(8 * (Canale - 1) + 7).SelectedIndex > 0 Then
                    Articolo.Tel8 = TA_IN(8 * (Canale - 1) + 7).SelectedItem.Col3
                Else
                    Articolo.Tel8 = 0
                End If
        End Select
        ' Validate and EndEdit push pending control edits into the rows before Update writes the
        ' changes. Fill then refreshes the dataset table for the next FindByID_Ingressi.
        Me.Validate()
        Me.Gsm_Ingressi_BindingSource.EndEdit()
        Me.Gsm_IngressiTableAdapter.Update(Me.DatiDataSet.Gsm_Ingressi)
        Me.Gsm_IngressiTableAdapter.Fill(Me.DatiDataSet.Gsm_Ingressi)
 
        ' Labels are saved only for INGRESSI and only when modifica_etichette_sic is set. An empty
        ' textbox leaves the stored description unchanged.
        If modifica_etichette_sic And Tipo = "INGRESSI" Then
            If Len(TBX_Text(Canale - 1).Text) > 0 Then
                ' The Sicurezza_Ingressi row is located through the ID that
                ' Restituisce_id_ingresso returns for the 1-based channel. It is not located by
                ' row position.
                riga1 = Me.DatiDataSet.Sicurezza_Ingressi.FindByID_Ingressi(Sicurezza_IngressiTableAdapter.Restituisce_id_ingresso(Canale))
                riga1.Descrizione = TBX_Text(Canale - 1).Text
                Me.Validate()
                Me.Sicurezza_Ingressi_BindingSource.EndEdit()
                Me.Sicurezza_IngressiTableAdapter.Update(Me.DatiDataSet.Sicurezza_Ingressi)
                Me.Sicurezza_IngressiTableAdapter.Fill(Me.DatiDataSet.Sicurezza_Ingressi)
            End If
        End If
        ' tabella_IN is replaced with a fresh GetData table, so the next save copies from reloaded
        ' values.
        tabella_IN = Me.Gsm_IngressiTableAdapter.GetData()
        modifica_database = True
        ' Cleared for every Tipo after a successful save. On an error the flag keeps its value,
        ' because execution jumps to Fine.
        modifica_etichette_sic = False
        MessaggioComunicazione("Modifica Set-" & Tipo & " !", False, True, 3000)
Esci:
        Exit Sub
Fine:
        MsgBox(Err.Description)
        Resume Esci
    End Sub
    ''' <summary>
    ''' Saves one output, where Out_Canale is 1-based and indexes tabella_OUT row Out_Canale-1.
    ''' </summary>
    Private Sub Salva_Database_Out(ByVal Out_Canale As Integer)
        On Error GoTo Fine

        Dim Articolo1 As DatiDataSet.Gsm_UsciteRow
        Dim Out_Etichette As Integer
        Out_Etichette = Out_Canale - 1
        Articolo1 = DatiDataSet.Gsm_Uscite.FindByID_Uscita(tabella_OUT.Rows(Out_Etichette).Item("ID_Uscita"))
        ' A null field in tabella_OUT leaves the dataset row's current value unchanged instead of
        ' clearing it.
        If Not IsDBNull(tabella_OUT.Rows(Out_Etichette).Item("Nome_Uscita")) Then
            Articolo1.Nome_Uscita = tabella_OUT.Rows(Out_Etichette).Item("Nome_Uscita")
        End If
        If Not IsDBNull(tabella_OUT.Rows(Out_Etichette).Item("Mex_comando")) Then
            Articolo1.Mex_comando = tabella_OUT.Rows(Out_Etichette).Item("Mex_comando")
        End If
        If Not IsDBNull(tabella_OUT.Rows(Out_Etichette).Item("Uscita_tipo")) Then
            Articolo1.Uscita_tipo = tabella_OUT.Rows(Out_Etichette).Item("Uscita_tipo")
        End If
        If Not IsDBNull(tabella_OUT.Rows(Out_Etichette).Item("Timer")) Then
            Articolo1.Timer = tabella_OUT.Rows(Out_Etichette).Item("Timer")
        End If
        ' Tipo_Id_chiamata is copied with no null check, unlike the four fields above.
        Articolo1.Tipo_Id_chiamata = tabella_OUT.Rows(Out_Etichette).Item("Tipo_Id_chiamata")
        Me.Validate()
        Me.Gsm_Out_BindingSource.EndEdit()
        Me.Gsm_UsciteTableAdapter.Update(Me.DatiDataSet.Gsm_Uscite)
        Me.Gsm_UsciteTableAdapter.Fill(Me.DatiDataSet.Gsm_Uscite)
        ' The form-level table is reloaded after Update and Fill, so later saves start from stored
        ' values.
        tabella_OUT = Me.Gsm_UsciteTableAdapter.GetData()
        modifica_database = True
        MessaggioComunicazione("Modifica Set-Up Out salvata !", False, True, 3000)
Esci:
        Exit Sub
Fine:
        MsgBox(Err.Description)
        Resume Esci
    End Sub
    ''' <summary>
    ''' Saves one message-action row, where Canale is 1 to 10. Canale=4 reads TextBox4 for Messaggio
    ''' and Text_mexser24 for Nome_Out, and writes row 3 of tabella_mex_azioni_interne.
    ''' </summary>
    Private Sub Salva_Database_MexAzioni(ByVal Canale As Integer, ByVal Tipo As Integer, ByVal ID As Integer, ByVal Richiesta As String)
        On Error GoTo Fine
        Dim Articolo As DatiDataSet.Azioni_Gsm_InterneRow
        Dim Text_Box_Out(9) As TextBox
        Dim TBX_Text_Mex(9) As TextBox
        TBX_Text_Mex = New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10}
        Text_Box_Out = New TextBox() {Text_mexser21, Text_mexser22, Text_mexser23, Text_mexser24, Text_mexser25, Text_mexser26, Text_mexser27, Text_mexser28, Text_mexser29, Text_mexser30}

        Articolo = DatiDataSet.Azioni_Gsm_Interne.FindByID_Azioni_Bus_Int(tabella_mex_azioni_interne.Rows(Canale - 1).Item("ID_Azioni_Bus_Int"))

        ' An empty textbox stores DBNull rather than an empty string, for both Nome_Out and
        ' Messaggio.
        If Len(Text_Box_Out(Canale - 1).Text) > 0 Then
            Articolo("Nome_Out") = Text_Box_Out(Canale - 1).Text
        Else
            Articolo("Nome_Out") = System.DBNull.Value
        End If
        If Len(TBX_Text_Mex(Canale - 1).Text) > 0 Then
            Articolo("Messaggio") = TBX_Text_Mex(Canale - 1).Text
        Else
            Articolo("Messaggio") = System.DBNull.Value
        End If
        ' Tipo and Periferica change only when Richiesta is "COMANDO". For any other request they
        ' keep their stored values.
        If Richiesta = "COMANDO" Then
            Articolo("Tipo") = Tipo
            Articolo("Periferica") = ID
        End If
        Me.Validate()
        Me.Azioni_Gsm_Interne_BindingSource.EndEdit()
        Me.Azioni_Gsm_InterneTableAdapter.Update(Me.DatiDataSet.Azioni_Gsm_Interne)
        Me.Azioni_Gsm_InterneTableAdapter.Fill(Me.DatiDataSet.Azioni_Gsm_Interne)
        ' The form-level table is refreshed after the save, as in the other save routines.
        tabella_mex_azioni_interne = Me.Azioni_Gsm_InterneTableAdapter.GetData()
        modifica_database = True
        MessaggioComunicazione("Modifica MexAzioni salavata !", False, True, 3000)
Esci:
        Exit Sub
Fine:
        MsgBox(Err.Description)
        Resume Esci
    End Sub


#End Region

#End Region

End Class
