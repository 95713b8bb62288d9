' Fills a setup ComboBox with the PC's serial ports, moves a ProgressBar within a percentage band,
' decodes caret-separated strings from the counter files and reads the public IP from a web page.
' Port listing first queries WMI for serial ports whose DeviceID matches the FTDI VID/PID pair or
' the ROOT\*TVSP\0000 device, labelling each by a code in the ID. It can then add the remaining
' system ports as "Compatibile". The routines share no state, and those with On Error show the
' error text and leave through their fine label.
Partial Module Modulo

	' ***************** Lettura seriali del PC ******************
	Sub Prepara_Rotolo_Seriali(ByRef seriale_setup As ComboBox, ByVal trovatutto As Boolean)
		Dim usato As Boolean
		On Error GoTo errore
		Dim sequ As String
		Dim vidpid As String
		Dim vidpid801 As String
		Dim vidpidPr As String
		Dim vendor As String
		Dim Master As String
		Dim Win32_PnPEntity As Object
		' Both arrays hold 21 slots, and "NOUSE" marks the end of the filled part of portename; a
		' 22nd system port would raise an index error, which the errore handler shows.
		Dim portename(20) As String
		Dim ripetizioni(20) As String
		Dim indice As Integer

		' inizializza i rotoli
		For a As Integer = 0 To 20
			portename(a) = "NOUSE"
		Next

		seriale_setup.SelectedText = ""
		seriale_setup.SelectedIndex = -1
		seriale_setup.Items.Clear()


		vidpid = "VID_0403"
		vidpid801 = "PID_6001"
		vidpidPr = "ROOT\*TVSP\0000"
		sequ = ""

		seriale_setup.Items.Add("TCP - App Remoto")
		indice = 0


		Win32_PnPEntity = GetObject("winmgmts:\\.\root\cimv2")
		For Each stato As Object In Win32_PnPEntity.ExecQuery("Select * FROM Win32_PnPEntity WHERE Caption LIKE '%Serial Port%'")
			If (InStr(stato.DeviceID, vidpid & "+" & vidpid801) > 0) Or (InStr(stato.DeviceID, vidpidPr) > 0) Then
				If InStr(stato.caption, "COM") > 0 Then
					If InStr(stato.DeviceID, vidpidPr) > 0 Then
						Master = "Master Lan"
					Else
						' The two-letter code starts 18 characters after the match:
						' "VID_0403+PID_6001" is 17 long, so one separator character is skipped
						' before the code.
						Master = Mid(stato.DeviceID, InStr(stato.DeviceID, vidpid & "+" & vidpid801) + 18, 2)
						Select Case Master
							Case "MS"
								Master = "Master Usb"
							Case "ND"
								Master = "Nodo Usb"
							Case "CG"
								Master = "GsmVox Usb"
							Case "GS"
								Master = "Gsm Usb"
							Case "PB"
								Master = "PabxVox Usb"
							Case "AL"
								Master = "GsmSic Usb"
							Case "MG"
								Master = "GsmCed Usb"
							Case "PR"
								Master = "Programmatore"
							Case Else
								Master = ""
						End Select
					End If
					' ******* Vendor ******************
					vendor = ""
					sequ = ""
					' ******** Leggo il numero di porta ***********
					vendor = Mid(stato.caption, InStr(stato.caption, "COM") + 3, 1)
					If (Asc(vendor(0)) >= 48) And (Asc(vendor(0)) < 58) Then
						sequ = sequ + vendor
					End If
					' ********** controllo una seconda porta a due numeri ***********
					vendor = Mid(stato.caption, InStr(stato.caption, "COM") + 4, 1)
					If vendor <> "" Then
						If (Asc(vendor(0)) >= 48) And (Asc(vendor(0)) < 58) Then
							sequ = sequ + vendor
						End If
					End If
					seriale_setup.Items.Add("COM" & sequ & " - " & Master)
					' libera l'ultima posizione riempita per non ripescarla in modo libero
					ripetizioni(indice) = "COM" & sequ
					indice = indice + 1
				End If
			End If
		Next

		If trovatutto Then
			indice = 0
			For Each Port As String In My.Computer.Ports.SerialPortNames
				portename(indice) = Port
				indice = indice + 1
			Next

			For a As Integer = 0 To 20
				' Stops at the first slot after the last enumerated port.
				If portename(a) = "NOUSE" Then Exit Sub
				For b As Integer = 0 To seriale_setup.Items.Count - 1
					If portename(a) = ripetizioni(b) Then
						usato = True
						Exit For
					End If
				Next
				If usato = False Then seriale_setup.Items.Add(portename(a) & " - Compatibile")
				' Reset so that each port is checked on its own.
				usato = False
			Next
		End If
fine:
		Exit Sub

errore:
		MsgBox(Err.Description)
		Resume fine
	End Sub
	' ***************** Prepara Barra ******************
	Sub Aggiorna_Barra(ByRef Indicatore As ProgressBar, ByVal min_percentuale As Integer, ByVal max_percentuale As Integer, ByVal indice_corrente As Integer, ByVal indice_corrente_max As Integer)
		On Error GoTo errore

		' The fraction of work done is scaled into the min–max band, for example 5 of 10 in a
		' 20–60 band gives 0.5*40+20 = 40; a zero index leaves the bar unchanged.
		If indice_corrente <> 0 Then Indicatore.Value = ((indice_corrente / indice_corrente_max) * (max_percentuale - min_percentuale)) + min_percentuale

fine:
		Exit Sub
errore:
		MsgBox(Err.Description)
		Resume fine
	End Sub


	' ******* decodifiche dei file contatori dei FICO *******
	Function decodifica_file_ASC(ByVal LStrdollaro As Integer, ByVal StringaVerifica As String) As String

		Dim dato As String
		Dim valore As String
		Dim c As Integer

		dato = ""
		valore = ""

		' Digits accumulate until a caret and are then turned into one character, so "65^66^255^"
		' gives "AB": 255 is dropped, and text after the last caret is lost.
		For c = 1 To LStrdollaro

			If Mid(StringaVerifica, c, 1) = "^" Then
				If Val(valore) <> 255 Then
					dato = dato & Chr(CInt(valore))
					valore = ""
				Else
					valore = ""
				End If

			Else
				valore = valore & Mid(StringaVerifica, c, 1)

			End If

		Next

		Return dato
	End Function

	Function decodifica_file_ORA(ByVal LStrdollaro As Integer, ByVal StringaVerifica As String) As String
		Dim dato As String
		Dim valore As String
		Dim c As Integer

		dato = ""
		valore = ""

		For c = 1 To LStrdollaro
			If Mid(StringaVerifica, c, 1) = "^" Then
				' Fields are joined with the carets removed, and "0:0" is padded to "00:00".
				dato = dato & valore
				valore = ""
			Else
				valore = valore & Mid(StringaVerifica, c, 1)
			End If
		Next
		If dato = "0:0" Then dato = "00:00"
		Return dato
	End Function



	Function PublicIP() As String
		' proviamo a leggere l'ip online!
		On Error GoTo errore
		Dim StIP As Integer
		Dim lunghezza As Integer

		Using wc As New System.Net.WebClient
			Dim webData As String = wc.DownloadString("http://www.monip.org")
			' estrapolo l'IP verrà restituito in stringa
			StIP = webData.IndexOf("IP : ")
			' The address is the text after "IP : " up to the next "<"; if the marker is missing,
			' an empty string is returned.
			If StIP < 0 Then Return ""
			StIP = StIP + 5
			lunghezza = webData.IndexOf("<", StIP) - StIP
			PublicIP = webData.Substring(StIP, lunghezza)
		End Using

		Return PublicIP

fine:
		Return PublicIP

errore:
		' Error number 5 returns "No Internet"; any other error is shown and the result is left
		' unset.
		If Err.Number = 5 Then PublicIP = "No Internet" Else MsgBox(Err.Description)
		Resume fine
	End Function

End Module
