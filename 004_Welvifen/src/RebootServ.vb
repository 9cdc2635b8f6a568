''' <summary>Restarts the current stabu (Utilitaires menu).</summary>
Public Class RebootServ

End Class
