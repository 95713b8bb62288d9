Imports System.Data.OleDb
Imports system.io.ports
Imports System.ComponentModel
Imports System.Drawing.Color

Partial Public Class Form_Scenari
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts a window drag. Only the left button arms it, so other buttons leave isMouseDown
    ''' unchanged.
    ''' </summary>
    Private Sub Form_Menu_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        On Error GoTo ErrorHandler
        If e.Button = MouseButtons.Left Then
            mouseOffset = New Point() 'Set the Point mouseOffset equal to the (-) or (+) of the X and Y coordinates of the current MouseEventArgs
            ' e.X and e.Y are relative to the form's client area, so the negated pair is the
            ' window origin's offset from the cursor. A click at (30, 10) stores (-30, -10).
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True 'Set isMouseDown equal to true to indicate the mouse button is pushed down
        End If
ExitHandler:
        Exit Sub
' Any runtime error is shown in a message box and the handler returns, so isMouseDown keeps
' whatever value it had before the error.
ErrorHandler:
        MsgBox(Err.Description)
        Resume ExitHandler
    End Sub

    Private Sub Form_Menu_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        On Error GoTo ErrorHandler
        ' MouseMove also fires while hovering with no button held, so this flag keeps plain
        ' hovering from moving the window.
        If isMouseDown Then
            'If the mouse button is pushed down, get the current position of the mouse and offset it by mouseOffset
            Dim newLocation As Point = Control.MousePosition
            ' MousePosition is in screen coordinates. Adding the stored offset keeps the grabbed
            ' point under the cursor: with the cursor at (500, 300) and offset (-30, -10),
            ' Location becomes (470, 290). This holds without drift only when the client origin
            ' equals the window origin, as on a borderless window.
            newLocation.Offset(mouseOffset.X, mouseOffset.Y)
            Me.Location = newLocation
        End If
ExitHandler:
        Exit Sub
ErrorHandler:
        MsgBox(Err.Description)
        Resume ExitHandler
    End Sub

    Private Sub Form_Menu_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        On Error GoTo ErrorHandler
        ' Only a left release ends the drag, matching the only button that can start one.
        If e.Button = MouseButtons.Left Then
            ' Make the form remain at the set location as the mouse button is released and the event is fired
            isMouseDown = False
        End If
ExitHandler:
        Exit Sub
ErrorHandler:
        MsgBox(Err.Description)
        Resume ExitHandler
    End Sub

End Class
