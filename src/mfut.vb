Partial Class mfut
End Class
