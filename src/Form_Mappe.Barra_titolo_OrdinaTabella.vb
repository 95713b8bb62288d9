' Lets the user drag the form by pressing the left button anywhere on its surface, and returns
' sorted copies of DataTables. MouseDown stores the negated click point and sets isMouseDown,
' MouseMove moves the form while that flag holds, and MouseUp clears it.
Partial Public Class Form_Mappe
    Inherits System.Windows.Forms.Form

    'Variabili barra del titolo---------------------------------------------------------

    'Inizio MouseDown barra titolo
    Private Sub Form_Menu_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        On Error GoTo err_
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Negating the click point makes the screen cursor position plus this offset equal the
            ' form's top-left; a click at (30,10) with the cursor later at (530,210) puts the form
            ' at (500,200).
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If

esci_:
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume esci_
    End Sub
    'fine MouseDown barra titolo

    'Inizio MouseMove barra titolo
    Private Sub Form_Menu_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        On Error GoTo err_
        If isMouseDown Then
            Dim mousePos As Point = System.Windows.Forms.Control.MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Location = mousePos
        End If

esci_:
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume esci_
    End Sub
    'Fine MouseMove barra titolo

    'Inizio MouseUp barra titolo
    Private Sub Form_Menu_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        On Error GoTo err_
        If e.Button = Windows.Forms.MouseButtons.Left Then
            isMouseDown = False
        End If

esci_:
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume esci_
    End Sub
    'Fine MouseUp barra titolo

    Private Function OrdinaTabella(ByVal tabella As DataTable, ByVal Campo As String) As DataTable
        ' Sort is set on the passed table's own default view, so it stays sorted afterwards;
        ' ToTable then copies the rows in that order into a new table.
        Dim vista As DataView = tabella.DefaultView
        vista.Sort = Campo
        Dim tabellaOrdinata As DataTable = vista.ToTable()
        Return tabellaOrdinata
    End Function

End Class
