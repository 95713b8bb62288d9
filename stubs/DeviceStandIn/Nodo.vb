' Device stand-in: the bus node (Nodo Usb). Frame [node,len,cmd,data...,XOR of the earlier bytes], len = all its bytes; the
' reply has the same form. It answers any node address, from one Scheda.
Public Class Nodo
    Inherits Famiglia

    Private ReadOnly scheda As New Scheda

    Public Overrides Function Rispondi(frame As List(Of Byte)) As Byte()
        If frame.Count < 3 OrElse frame.Count < frame(1) Then Return Nothing
        If frame.Aggregate(Function(a, b) a Xor b) <> 0 Then Return {}
        Dim dati = scheda.Esegui(frame.ToArray())
        If dati Is Nothing Then Return {}
        Dim r = {frame(0), CByte(dati.Length + 3)}.Concat(dati).ToList()
        r.Add(r.Aggregate(Function(a, b) a Xor b))
        Return r.ToArray()
    End Function

End Class

''' <summary>One node: its 64 KB memory (blank = FF; peripheral slot s at 400h + 64s, type in slot byte 56, group base in 57),
''' its clock, its two relays (bits 0-1 of its bus status), its four inputs (bits 2-5) and the alarm units on it.</summary>
Public Class Scheda

    Private Const Nome = &H200, Ingressi = &H210, Slot0 = &H400
    Private ReadOnly memoria As Byte() = Enumerable.Repeat(CByte(&HFF), &H10000).ToArray()
    Private ReadOnly orologio(7) As Byte
    Private ReadOnly centrali As New Dictionary(Of Integer, Byte())
    Public Uscite As Byte
    Public Allarmi As Byte ' inputs tripped, input 1 = bit 0

    ''' <summary>The node's bus status: relays in bits 0-1, inputs tripped in bits 2-5.</summary>
    Public Function StatoBus() As Byte
        Return Uscite Or CByte(Allarmi << 2)
    End Function

    ''' <summary>The data of the reply to node frame f (what goes between length and XOR), Nothing for no reply.</summary>
    Public Function Esegui(f As Byte()) As Byte()
        Select Case f(2)
            Case &HA : Return {memoria(Ingressi)} ' presence probe: inputs in use, F0 = Tecnico
            Case &H14 : Return Leggi(Nome, 16)
            Case &H19 : Scrivi(Nome, f, 3, 16) : Return {0}
            Case &H1B : Scrivi(Ingressi, f, 3, 1) : Return {0}
            Case &H1E : Return If(Tipo(f(3)) = &HFF, {CByte(&HFF), CByte(&HFF)}, {Tipo(f(3)), Base(f(3))}) ' peripheral ID f(3) on the bus
            Case &H28 : Return Leggi(Slot0 + 64 * f(3), 64)
            Case &H32 : Scrivi(Slot0 + 64 * f(3), f, 4, 64) : Return {}
            Case &H41, &HA0 : Comanda(f(4), f(5), f(6)) : Return {}
            Case &H5A : Return orologio.ToArray()
            Case &H64 : Array.Copy(f, 3, orologio, 0, 8) : Return orologio.ToArray()
            Case &H6E : Return Stato(f(3))
            Case &H78 : Scrivi(Slot0 + 64 * f(4), memoria, Slot0 + 64 * f(3), 64) ' peripheral ID f(3) becomes f(4)
                Scrivi(Slot0 + 64 * f(3), Enumerable.Repeat(CByte(&HFF), 64).ToArray(), 0, 64)
            Case &H82 : Scrivi(f(4) * 256 + f(5), f, 6, f(3)) : Return {}
            Case &H8C : Return Leggi(f(4) * 256 + f(5), f(3))
            Case &H96, &HAA, &HB4 : Return {} ' new node ID, end of programming, run scenario
        End Select
        Return Nothing
    End Function

    Public Function Leggi(indirizzo As Integer, n As Integer) As Byte()
        Dim r(n - 1) As Byte
        Array.Copy(memoria, indirizzo, r, 0, n)
        Return r
    End Function

    Public Sub Scrivi(indirizzo As Integer, da As Byte(), inizio As Integer, n As Integer)
        Array.Copy(da, inizio, memoria, indirizzo, n)
    End Sub

    Private Function Tipo(p As Integer) As Byte
        Return memoria(Slot0 + 64 * p + 56)
    End Function

    Private Function Base(p As Integer) As Byte
        Return If(memoria(Slot0 + 64 * p + 57) < &HC0, memoria(Slot0 + 64 * p + 57), CByte(p))
    End Function

    ''' <summary>The state block of the alarm unit (SIC-ELMO, AKITA08) whose group ends at p (any p when the master asks
    ''' one there), Nothing for any other peripheral: model (100 = AKITA08), inputs alarmed, in memory, excluded (8 bytes each,
    ''' input 1 = top bit), outputs, their memory, sectors armed (sector 1 = top bit), 3 spare bytes, faults.</summary>
    Public Function Centrale(p As Integer, Optional chiesta As Boolean = False) As Byte()
        Dim t = Tipo(p)
        If Not centrali.ContainsKey(p) AndAlso (chiesta OrElse (t = 16 AndAlso p - Base(p) = 3) OrElse (t = 21 AndAlso p - Base(p) = 4)) Then
            centrali(p) = New Byte(31) {}
            centrali(p)(0) = CByte(If(t = 21, 100, 0))
        End If
        Return If(centrali.ContainsKey(p), centrali(p), Nothing)
    End Function

    ''' <summary>The status of peripheral p: [0, state 3 bytes, type], or [0, alarm unit block]; Nothing when p is not there.</summary>
    Public Function Stato(p As Integer) As Byte()
        If p >= &HFB Then Return {0, Uscite, 0, 0, CByte(p)}
        If Centrale(p) IsNot Nothing Then Return {CByte(0)}.Concat(Centrale(p)).ToArray()
        If Tipo(p) = &HFF Then Return Nothing
        Return {0, 0, 0, 0, Tipo(p)}
    End Function

    ''' <summary>Command h (with value l) to peripheral p. The node's relays (FB, FC: 1 on, 2 off, 5 switch) and the alarm units
    ''' (1/4 arm/disarm all, 2/5 arm/disarm sector l, 6/3 exclude/include input l) keep it; other peripherals only take it.</summary>
    Public Sub Comanda(p As Integer, h As Byte, l As Byte)
        Dim b = Centrale(p), m = CByte(&H80 >> ((l + 7) Mod 8)), i = If(h = 3 OrElse h = 6, 17 + (l - 1) \ 8, 27)
        If p >= &HFB Then
            m = CByte(p - &HFA)
            Select Case h
                Case 1 : Uscite = Uscite Or m
                Case 2 : Uscite = Uscite And Not m
                Case 5 : Uscite = Uscite Xor m
            End Select
        ElseIf b Is Nothing Then
        ElseIf h = 1 OrElse h = 4 Then
            b(27) = CByte(If(h = 1, &HFF, 0))
        ElseIf {2, 3, 5, 6}.Contains(h) AndAlso l >= 1 AndAlso l <= If(i = 27, 8, 64) Then
            b(i) = If(h = 2 OrElse h = 6, b(i) Or m, b(i) And Not m)
        End If
    End Sub

End Class
