' Moves the form by left-button dragging: MouseDown saves the grab offset and sets isMouseDown,
' MouseMove follows the cursor while that flag is set, and MouseUp clears it; a helper sends a
' progress bar a window message carrying a colour.
Option Strict On
Option Explicit On

Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System
Imports MTGCComboBox


Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the colour as wParam, with 0 as lParam, to the bar's window handle.
    ''' </summary>
    Private Shared Sub ChangeProgBarColor(ByVal ProgressBar_name As ProgressBar, ByVal ProgressBar_Color As ProgressBarColor)
        SendMessage(ProgressBar_name.Handle, &H410, ProgressBar_Color, 0)
    End Sub


    Private Sub Form_Menu_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        On Error GoTo errore
        If (e.Button = System.Windows.Forms.MouseButtons.Left) Then
            ' Stored negated so MouseMove can add it to the cursor's screen position: grabbing at
            ' (30,10) and then moving to (500,300) puts the form at (470,290).
            Me.mouseOffset = New System.Drawing.Point(-e.X, -e.Y)
            Me.isMouseDown = True
        End If
uscita:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume uscita
    End Sub

    Private Sub Form_Menu_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        On Error GoTo errore
        If (Me.isMouseDown) Then
            Dim mousePos As System.Drawing.Point = System.Windows.Forms.Control.MousePosition
            mousePos.Offset(Me.mouseOffset.X, Me.mouseOffset.Y)
            Me.Location = mousePos
        End If
uscita:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume uscita
    End Sub

    Private Sub Form_Menu_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        On Error GoTo errore
        If (e.Button = System.Windows.Forms.MouseButtons.Left) Then
            ' Only a left-button release ends the drag that MouseDown started.
            Me.isMouseDown = False
        End If
uscita:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume uscita
    End Sub


End Class
