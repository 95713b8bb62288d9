' Saves the project to a text file and resets the database, and passes the import button on to
' Importa_file. Salva_Progetto_elabora asks whether to save, opens a save dialog and exports
' through Esporta_File. The reset handler first deals with unsaved changes. It exports straight to
' the file in use when that name contains ".txt", and otherwise calls Salva_Progetto_elabora. It
' then asks for confirmation before calling Elimina_dati_database.
Option Explicit On

Imports System.IO
Imports System.Drawing.Printing
Imports System.Data.OleDb

Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after a confirmed save to a name containing ".txt". Answering No keeps the
    ''' default False, so the reset caller stops.
    ''' </summary>
    Private Function Salva_Progetto_elabora() As Boolean

        On Error GoTo err_

        Dim messaggio As String
        Dim stili As Integer
        Dim titolo As String
        Dim risposta As Integer

        stili = vbYesNo + vbQuestion + vbDefaultButton2
        titolo = "Decidi"

        messaggio = "SALVA le modifiche?"

        risposta = CInt(MsgBox(messaggio, stili, titolo))
        Select Case risposta
            Case vbNo
                'Nessuna azione
            Case vbYes
                Save_File.FileName = Utente_proget.Text & "-" & Me.Applicazione_proget.Text
                ' Any other PABX_GSM value leaves InitialDirectory unchanged.
                If PABX_GSM = "GSMACCESS" Then
                    Save_File.InitialDirectory = "c:\melvatro\Domotecnico\Proget\Gsmaccess"
                End If
                If PABX_GSM = "GSMSIC" Then
                    Save_File.InitialDirectory = "c:\melvatro\Domotecnico\Proget\Gsmcontrol"
                End If
                Save_File.Filter = "File dati (*.txt)|*.txt"
                Save_File.Title = "Save setup file"
                If Save_File.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' InStr finds ".txt" anywhere in the name, so "a.txt.bak" also counts as
                    ' valid.
                    If InStr(Save_File.FileName, ".txt") = 0 Then
                        Salva_Progetto_elabora = False
                    Else
                        Esporta_File(Save_File.FileName)
                        Salva_Progetto_elabora = True
                    End If
                Else
                    Salva_Progetto_elabora = False
                    ' Cancelling the dialog also hides Panel_Progetto.
                    Panel_Progetto.Visible = False
                End If

        End Select
        ' Both answers reach this line, but the error path jumps past it to fine_.
        Esci.Enabled = True
fine_:
        Exit Function
' Any error shows its description and makes the function return False.
err_:
        MsgBox(Err.Description)
        Salva_Progetto_elabora = False
        Resume fine_
    End Function

    Private Sub Button_azzera_db_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_azzera_db.Click
        On Error GoTo err_

        ' A failed or declined save aborts the reset before the confirmation prompt.
        If modifica_database = True Then
            If InStr(nome_file_in_uso, ".txt") Then
                Esporta_File(nome_file_in_uso)
            Else
                If Salva_Progetto_elabora() = False Then
                    Exit Sub
                End If
            End If
        End If

        Dim messaggio As String
        Dim stili As Integer
        Dim titolo As String
        Dim risposta As Integer

        stili = vbYesNo + vbQuestion + vbDefaultButton2
        titolo = "Decidi"

        messaggio = "Vuoi azzerare il DB alle condizioni di default ?"

        risposta = CInt(MsgBox(messaggio, stili, titolo))
        Select Case risposta
            Case vbNo
                'Nessuna azione
                Exit Sub
            Case vbYes
                Elimina_dati_database("Load", Barra_parameter)
        End Select
fine_:
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume fine_

    End Sub

#Region "Importa file"

    Private Sub Button_Importa_file_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Importa_file.Click
        ' Kept in its own region; all the import work happens inside Importa_file.
        Importa_file()
    End Sub

#End Region

End Class
