Partial Class consola_de_dispositivos
End Class
