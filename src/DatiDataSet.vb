Partial Class DatiDataSet

End Class
