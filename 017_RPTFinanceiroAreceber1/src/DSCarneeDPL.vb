Partial Class DSCarneeDPL
End Class
