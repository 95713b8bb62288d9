' Validates, uploads and downloads short WAV voice messages held in the flash memory of a device
' reached over the serial port porta_rs232. Controllo_file_audio checks a 44-byte WAV header and
' returns its RIFF size and header bytes. Scrivi_messaggi_Fonia_Sistema erases four 65536-byte
' areas from a flash address, then streams the file in 256-byte blocks.
' Leggi_messaggi_Fonia_Sistema reads the header and data back from a flash address into a fixed
' local gsm.wav and plays it. Both transfer routines open the port themselves, close it on every
' exit through their fine label, and show progress on Barra_fonia.
Imports System.IO.Ports
Imports System.IO
Imports System.ComponentModel
Imports Microsoft.VisualBasic.FileIO
Imports System.Drawing.Drawing2D

Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both transfer routines set this to False before starting; nothing else in these routines
    ''' reads or sets it.
    ''' </summary>
    Dim rx_terminale As Boolean

#Region "Gestione Messaggistica Fonica"
    ''' <summary>
    ''' Returns True only when the file exists, has at least 44 bytes and every header check below
    ''' passes; any failure shows a message and returns False, leaving the ByRef arguments with
    ''' whatever was filled so far.
    ''' </summary>
    Public Function Controllo_file_audio(ByVal file_audio As String, ByRef dimensione_file As Long, ByRef preambolo() As Byte) As Boolean
        Dim reader As BinaryReader = Nothing
        Dim lettera As Byte
        Dim lettere As String
        Dim indice As Integer

        On Error GoTo errore
        If File.Exists(file_audio) = False Then
            MessaggioComunicazione("Il file audio non esiste", True, True, 4000)
            GoTo fine
        End If
        reader = New BinaryReader(System.IO.File.Open(file_audio, FileMode.Open))
        dimensione_file = 0
        lettere = ""
        indice = 0
        ' ReadBytes returns fewer bytes at end of file, so the length test rejects files too short
        ' to hold a header.
        preambolo = reader.ReadBytes(44)
        If preambolo.Length < 44 Then GoTo errore_data
        For Each lettera In preambolo
            Select Case indice
                Case Is <= 3
                    lettere = lettere & Chr(lettera)
                    If indice = 3 Then
                        If lettere <> "RIFF" Then
                            GoTo errore_data
                        End If
                        lettere = ""
                    End If
                ' Bytes 4 to 7 are the RIFF chunk size, little-endian: bytes 40, 125, 0, 0 give 40
                ' + 125·256 = 32040.
                Case 4
                    dimensione_file = lettera
                Case 5
                    dimensione_file = dimensione_file + lettera * 256
                Case 6
                    dimensione_file = dimensione_file + lettera * 256 * 256
                Case 7
                    dimensione_file = dimensione_file + lettera * 256 * 256 * 256
                    ' The cap keeps the whole file (size + 8) within the 4·65536 bytes that the
                    ' write routine erases.
                    If dimensione_file > 256000 Then
                        GoTo errore_data
                    End If
                Case 8 To 14
                    lettere = lettere & Chr(lettera)
                ' The string from bytes 8 to 14 is tested here, so the byte after "fmt" at index
                ' 15 itself is never checked.
                Case 15
                    If lettere <> "WAVEfmt" Then
                        GoTo errore_data
                    End If
                    lettere = ""
                ' Only the low bytes of the format tag and channel count are tested; in the WAV
                ' format, 1 at bytes 20 and 22 means PCM and mono.
                Case 20
                    If lettera <> 1 Then
                        GoTo errore_data
                    End If
                Case 22
                    If lettera <> 1 Then
                        GoTo errore_data
                    End If
                ' Bytes 24 and 25 are the low half of the sample rate: 128 + 62·256 = 16000, the
                ' 16 kHz named in the error message; bytes 26 and 27 are not checked.
                Case 24
                    If lettera <> 128 Then
                        GoTo errore_data
                    End If
                Case 25
                    If lettera <> 62 Then
                        GoTo errore_data
                    End If
                ' Byte 34 is bits per sample and must be 8, with byte 35 as its high byte at 0.
                Case 34
                    If lettera <> 8 Then
                        GoTo errore_data
                    End If
                Case 35
                    If lettera <> 0 Then
                        GoTo errore_data
                    End If
                Case Else
            End Select
            indice = indice + 1
        Next
        GoTo continua

errore_data:
        MessaggioComunicazione("Il file audio selezionato deve essere 16Khz-8bit max 20sec.", True, True, 4000)
        Controllo_file_audio = False
        GoTo fine
continua:
        Controllo_file_audio = True
        GoTo fine
fine:
        If reader IsNot Nothing Then reader.Close()
        Exit Function
' Open or read errors land here; Resume fine closes the reader, and the function returns its
' default False.
errore:
        MsgBox(Err.Description)
        Resume fine
    End Function
    Private Sub Scrivi_messaggi_Fonia_Sistema(ByVal file_audio As String, ByVal dimensione_file As Long, ByRef preambolo() As Byte, ByVal indirizzo_flash As Long)
        Dim reader As BinaryReader
        Dim flash(255) As Byte
        Dim letti_LO As Integer
        Dim indirizzo_ram(100) As Byte
        Dim flash_HI, flash_LO, flash_UP, caratteri As Byte
        Dim Mem_temp As Long
        rx_terminale = False

        On Error GoTo errore
        reader = New BinaryReader(System.IO.File.Open(file_audio, FileMode.Open))
        Barra_fonia.Value = 0
        Barra_fonia.Visible = True

        ' Mem_temp walks the erase blocks so that indirizzo_flash stays the start address for the
        ' later write command.
        Mem_temp = indirizzo_flash
        If porta_rs232.IsOpen = False Then porta_rs232.Open()
        '------------Cancello majette su GSM--------------------
        indirizzo_ram(0) = 200
        indirizzo_ram(1) = 3
        indirizzo_ram(2) = 6
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(indirizzo_ram, 0, 3)
        ' Each pass sends 230, 30 and a three-byte big-endian address, then waits on
        ' presenza_rs232; four passes cover 262144 bytes from the start.
        For letti_LO = 0 To 3
            ' Example: 74565 gives UP 1, HI 9029\256 = 35, LO 69. UP must fit in a Byte, so an
            ' address of 16777216 or more overflows and ends in errore.
            flash_UP = Mem_temp \ 65536  ' Parte alta di 256 
            flash_HI = (Mem_temp Mod 65536) \ 256  ' Parte media
            flash_LO = (Mem_temp Mod 65536) Mod 256 ' Parte bassa
            indirizzo_ram(0) = 230 : indirizzo_ram(1) = 30 : indirizzo_ram(2) = flash_UP : indirizzo_ram(3) = flash_HI : indirizzo_ram(4) = flash_LO
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(indirizzo_ram, 0, 5)
            If presenza_rs232(2, 4) = False Then GoTo errore_rx
            Mem_temp = Mem_temp + 65536
            ' Erase progress goes to Barra, not Barra_fonia.
            ChangeProgBarColor(Barra, ProgressBarColor.Red)
            Aggiorna_Barra(Barra, 0, 100, letti_LO, 3)
        Next

        ' This is the progress bar total. RIFF size + 8 is the file length; the count below goes
        ' on from letti_LO (4, left by the erase loop) over the whole file, header included.
        dimensione_file = dimensione_file + 8 + letti_LO
        flash = reader.ReadBytes(256)
        caratteri = 0
        ' caratteri stays 0 for a full first block and carries the real count only when the whole
        ' file is shorter than 256 bytes.
        If flash.Length < 256 Then caratteri = flash.Length
        flash_UP = indirizzo_flash \ 65536
        flash_HI = (indirizzo_flash Mod 65536) \ 256
        flash_LO = (indirizzo_flash Mod 65536) Mod 256
        ' The 230, 40 command with the start address and count is sent once; the following blocks
        ' go as raw data with no address of their own.
        indirizzo_ram(0) = 230 : indirizzo_ram(1) = 40 : indirizzo_ram(2) = flash_UP : indirizzo_ram(3) = flash_HI : indirizzo_ram(4) = flash_LO : indirizzo_ram(5) = caratteri
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(indirizzo_ram, 0, 6)
        If presenza_rs232(1, 2) = False Then GoTo errore_rx
        ' Only full blocks wait for an acknowledgement and read on; a short last block is sent
        ' unacknowledged and ends the loop, and a file whose length is a multiple of 256 ends when
        ' ReadBytes returns an empty array.
        Do Until flash.Length = 0

            ' Counting on from 4 makes letti_LO reach the total exactly: a 1000-byte file (RIFF
            ' size 992) has total 1004 and counts 260, 516, 772, 1004.
            letti_LO = letti_LO + 256
            If flash.Length < 256 Then letti_LO = letti_LO - 256 + flash.Length
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(flash, 0, flash.Length)
            If flash.Length = 256 Then
                If presenza_rs232(1, 2) = False Then GoTo errore_rx
                ChangeProgBarColor(Barra_fonia, ProgressBarColor.Red)
                Aggiorna_Barra(Barra_fonia, 0, 100, letti_LO, dimensione_file)
                flash = reader.ReadBytes(256)
            Else : Exit Do
            End If
        Loop
        reader.Close()

fine:
        If porta_rs232.IsOpen = True Then porta_rs232.Close()
        Barra_fonia.Visible = False

        Exit Sub
errore_rx:
        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000)
        reader.Close()
        GoTo fine
errore:
        MsgBox(Err.Description)
        ' The reader is still Nothing if opening the file failed.
        If reader IsNot Nothing Then reader.Close()
        Resume fine

    End Sub
    Private Sub Leggi_messaggi_Fonia_Sistema(ByVal indirizzo_flash As Long)
        Dim writer As BinaryWriter
        Dim file_stream As FileStream
        Dim rx_buffer(255) As Byte
        Dim letti_LO As Integer
        Dim indirizzo_ram(100) As Byte
        Dim flash_HI, flash_LO, flash_UP As Byte
        Dim dimensione_file_audio As Long
        Dim indirizzo_rx_flash As Integer
        Dim file_valido As Boolean
        rx_terminale = False

        On Error GoTo errore

        ' The old file is removed because FileMode.CreateNew fails when the file already exists.
        If (File.Exists("C:/SwCyvirix/Domotecnico/Messaggi/gsm.wav")) Then
            File.Delete("C:/SwCyvirix/Domotecnico/Messaggi/gsm.wav")
        End If

        file_stream = New FileStream("C:\SwCyvirix\Domotecnico\Messaggi\gsm.wav", FileMode.CreateNew, FileAccess.Write)
        writer = New BinaryWriter(file_stream)
        file_valido = False
        flash_UP = indirizzo_flash \ 65536
        flash_HI = (indirizzo_flash Mod 65536) \ 256
        flash_LO = (indirizzo_flash Mod 65536) Mod 256

        '------------Comando attivazione memoria------------
        indirizzo_rx_flash = 44
        If porta_rs232.IsOpen = False Then porta_rs232.Open()
        indirizzo_ram(0) = 200
        indirizzo_ram(1) = 3
        indirizzo_ram(2) = 6
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(indirizzo_ram, 0, 3)

        '------------Leggo preambolo dell'audio------------
        indirizzo_ram(0) = 230 : indirizzo_ram(1) = 20 : indirizzo_ram(2) = flash_UP : indirizzo_ram(3) = flash_HI : indirizzo_ram(4) = flash_LO : indirizzo_ram(5) = indirizzo_rx_flash
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(indirizzo_ram, 0, 6)
        If presenza_rs232(indirizzo_rx_flash, 2) = False Then GoTo errore_rx
        writer.Write(Var_instring, 0, 44)

        'verifica contenuto file registrato sul sistema     ########################
        If Var_instring(0) = 255 Then GoTo errore_rx_file
        '############################################
        dimensione_file_audio = Var_instring(7) * 256 * 256 * 256 + Var_instring(6) * 256 * 256 + Var_instring(5) * 256 + Var_instring(4)
        dimensione_file_audio = dimensione_file_audio + 8 - 44
        '------------Leggo file audio------------
        Barra_fonia.Value = 0
        Barra_fonia.Visible = True
        letti_LO = 0
        indirizzo_rx_flash = 256
        ' Each pass sends the single byte 10 and waits for a 256-byte block, but only the needed
        ' part of the last block is written: for 1000 data bytes, the passes write 256, 256, 256,
        ' then 1000 - 768 = 232.
        Do Until letti_LO >= dimensione_file_audio
            letti_LO = letti_LO + 256
            If letti_LO > dimensione_file_audio Then
                indirizzo_rx_flash = dimensione_file_audio - (letti_LO - 256)
                letti_LO = dimensione_file_audio
            End If
            indirizzo_ram(0) = 10
            porta_rs232.DiscardInBuffer() ' Pulisco la coda di ricezione RS232
            porta_rs232.Write(indirizzo_ram, 0, 1)    'Invio richiesta lettura EEPROM
            If presenza_rs232(256, 2) = False Then GoTo errore_rx
            writer.Write(Var_instring, 0, indirizzo_rx_flash)
            ChangeProgBarColor(Barra_fonia, ProgressBarColor.Green)
            Aggiorna_Barra(Barra_fonia, 0, 100, letti_LO, dimensione_file_audio)
        Loop
        ' file_valido is set only here, so every error path skips playback.
        file_valido = True

        writer.Close()
fine:
        If porta_rs232.IsOpen = True Then porta_rs232.Close()
        Barra_fonia.Visible = False
        If file_valido Then
            My.Computer.Audio.Play("C:\SwCyvirix\Domotecnico\Messaggi\gsm.wav")
        End If
        Exit Sub

errore_rx_file:
        MessaggioComunicazione("File non presente nel sistema", True, True, 4000)
        writer.Close()
        GoTo fine

errore_rx:
        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000)
        writer.Close()
        GoTo fine
errore:
        MsgBox(Err.Description)
        ' The writer is still Nothing if creating the file failed.
        If writer IsNot Nothing Then writer.Close()
        Resume fine

    End Sub
#End Region

End Class
