Partial Class DsRecibo
End Class
