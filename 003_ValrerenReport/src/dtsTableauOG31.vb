Partial Class dtsTableauOG31
End Class
