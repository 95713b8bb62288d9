' Holds the form's working state (action selection, edit mode, temporary action IDs, data tables)
' plus construction and disposal, releasing designer components before the base form.
Imports MTGCComboBox
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.IO.Ports
Partial Public Class Form_Scenari
    Inherits System.Windows.Forms.Form

    Dim isMouseDown As Boolean = False
    Dim azione_sel As Integer = 0
    Dim azione_edit As String = "Load-Azioni"
    Dim azione_max As Integer = 0
    ''' <summary>
    ''' Ten slots, indexed 0 through 9.
    ''' </summary>
    Dim azioni_ID_temp(0 To 9) As Integer
    Dim Button_nome As String = ""
    Dim Tab_Azioni_temporanee As New DataTable
    Dim table_periferiche_modulo As New DataTable
    Dim Lista_Scenari As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Being in Finally, the base disposal still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
