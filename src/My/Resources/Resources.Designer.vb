Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  Classe di risorse fortemente tipizzata per la ricerca di stringhe localizzate e così via.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Public Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("WelneRen.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
        '''  ricerche di risorse eseguite utilizzando questa classe di risorse fortemente tipizzata.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Public ReadOnly Property _Error() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_Error", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property _Stop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_Stop", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property ACCESSIEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ACCESSIEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property ACCESSION() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ACCESSION", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property AllarmOFF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AllarmOFF", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property AllarmON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AllarmON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property AltoDiff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AltoDiff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property AUTEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AUTEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property AUTON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AUTON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Azione() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Azione", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Badge() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Badge", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property BadgeOFF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BadgeOFF", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property BatteriaOFF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BatteriaOFF", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property BatteriaON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BatteriaON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Blutooth() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Blutooth", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property CANCELLO() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CANCELLO", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Cardservice() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Cardservice", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property CITOFONO_GSM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CITOFONO_GSM", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property CITOFONO_PBX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CITOFONO_PBX", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property CLIMAEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CLIMAEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property CLIMAON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CLIMAON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property CODAON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CODAON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property CODEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CODEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property CODON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CODON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property connessione() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("connessione", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property connessioneoff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("connessioneoff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property cont_forzatoON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cont_forzatoON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property contattoreOFF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("contattoreOFF", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property contattoreON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("contattoreON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Delete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property DIG8EL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DIG8EL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property DIG8ON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DIG8ON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Document() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Document", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property download() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("download", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property easy__trasparente() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("easy__trasparente", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property easyeffetto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("easyeffetto", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Esci() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Esci", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property EsciN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EsciN", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property EsciR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EsciR", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property F_PRINTEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("F_PRINTEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property F_PRINTNEW() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("F_PRINTNEW", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property F_PRINTON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("F_PRINTON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Filerx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Filerx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Filetx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Filetx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property FinestraOFF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FinestraOFF", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property FinestraON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FinestraON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property FloppyDisk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FloppyDisk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property FoniaOFF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FoniaOFF", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property FoniaON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FoniaON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property FRECCIADX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FRECCIADX", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property FRECCIASX() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FRECCIASX", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property GENERICAEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GENERICAEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property GENERICAON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GENERICAON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property genericoOFF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("genericoOFF", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property genericoON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("genericoON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property GRADOEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GRADOEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property GRADOON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GRADOON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property GSM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GSM", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property GSMEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GSMEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property GSMON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GSMON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property icona_sinottico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icona sinottico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property IN05EL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IN05EL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property IN05ON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IN05ON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property INPUTEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUTEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property INPUTON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INPUTON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property InterEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("InterEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property InterON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("InterON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property interroga() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("interroga", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property IRIDESEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IRIDESEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property IRIDESON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("IRIDESON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property KeyAccedi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KeyAccedi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property KeyAccedioff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KeyAccedioff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LeggiDati() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LeggiDati", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LET03EL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LET03EL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LET03ON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LET03ON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LET06EL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LET06EL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LET06ON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LET06ON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Loco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Loco", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LPEEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LPEEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LPEIEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LPEIEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LPEION() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LPEION", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LPEON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LPEON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LUXEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LUXEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LUXIREL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LUXIREL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LUXIRGIORNOEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LUXIRGIORNOEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LUXIRGIORNOON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LUXIRGIORNOON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LUXIRNOTTEEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LUXIRNOTTEEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LUXIRNOTTEON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LUXIRNOTTEON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LUXIRON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LUXIRON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LUXIRPIREL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LUXIRPIREL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LUXIRPIRON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LUXIRPIRON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property LUXON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LUXON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property MANOMOFF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MANOMOFF", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property MANOMON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MANOMON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property MASTEROFF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MASTEROFF", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property MASTERON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MASTERON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Memoria() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Memoria", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Messaggio() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Messaggio", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Modifica() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Modifica", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Move() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Move", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property NODO_250EL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NODO_250EL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property NODO_250OFF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NODO_250OFF", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property NODO_250ON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NODO_250ON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Nodo_blu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Nodo_blu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Nodo_giallo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Nodo_giallo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Nodo_grigio() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Nodo_grigio", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Nodo_nero() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Nodo_nero", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Nodo_rosso() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Nodo_rosso", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Nodo_verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Nodo_verde", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property NODOON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NODOON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Nuovo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Nuovo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property NUVOLAM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NUVOLAM", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property occhio() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("occhio", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property orologio() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("orologio", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property orologiooff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("orologiooff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property PBXEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PBXEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property PBXON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PBXON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property pc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pc", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property PortaEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PortaEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property PortaON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PortaON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property presa220OFF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("presa220OFF", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property presa220ON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("presa220ON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Programmatore() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Programmatore", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property PulsanteEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PulsanteEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property PulsanteON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PulsanteON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property REL2EL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("REL2EL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property REL2ON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("REL2ON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property REL4_8EL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("REL4_8EL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property REL4_8ON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("REL4_8ON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property RiduciSchermo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RiduciSchermo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property S_AUTOMAZIONE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_AUTOMAZIONE", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property S_BADGE_OFF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_BADGE_OFF", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property S_BADGE_ON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_BADGE_ON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property S_CITOFONO() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_CITOFONO", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property S_CLIMA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_CLIMA", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property S_GSM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_GSM", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property S_INGRANAGGI() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_INGRANAGGI", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property S_LUCE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_LUCE", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property S_MASTER() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_MASTER", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property S_OROLOGIO() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_OROLOGIO", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property S_OROLOGIOOFF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_OROLOGIOOFF", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property S_SCENARI() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_SCENARI", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property S_SICUREZZA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_SICUREZZA", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property S_TEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_TEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property S_Utente() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_Utente", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Save() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Save", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Scenario_Tecnico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Scenario_Tecnico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property [Settings]() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Settings", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        Public ReadOnly Property SIC_GSM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SIC_GSM", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property SIRENAEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SIRENAEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property SIRENAON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SIRENAON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property SmsOFF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SmsOFF", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property SmsON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SmsON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property SriviDati() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SriviDati", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Stampante_tot() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Stampante_tot", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Tag_icona() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tag_icona", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Tag_iconaoff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tag_iconaoff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property tapparellaOFF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tapparellaOFF", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property tapparellaON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tapparellaON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property TASCAEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TASCAEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property TASCAON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TASCAON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property TASCASEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TASCASEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property TASCASON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TASCASON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property TASTEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TASTEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property TASTON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TASTON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Tecnico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tecnico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Tecnico_grigio() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tecnico_grigio", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Tecnico_nero() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tecnico_nero", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Tecnico_rosso() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tecnico_rosso", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property TecnicoMenu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TecnicoMenu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property TELEC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TELEC", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property TELECOFF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TELECOFF", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property termostato() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("termostato", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Utente() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Utente", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property Utenteautorizzazione() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Utenteautorizzazione", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property cyvirix_trasp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cyvirix_trasp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property vimag_trasp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("vimag_trasp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property web() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("web", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Public ReadOnly Property weboff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("weboff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
