Option Strict Off
Option Explicit On

Namespace DataSet1TableAdapters

    <Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)> _
    Partial Public Class ServizioTableAdapter
        Inherits DatiDataSetTableAdapters.TableAdapterBase(Of DataSet1.ServizioDataTable)

        Public Sub New()
            ' Fill, GetData and Update all run on this SELECT; Update derives its INSERT, UPDATE
            ' and DELETE for Servizio from it.
            MyBase.New("SELECT * FROM Servizio ORDER BY [ID Servizi]")
        End Sub
    End Class
End Namespace
