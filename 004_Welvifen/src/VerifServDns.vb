''' <summary>Checks the current stabu's DynDNS name and ports (Utilitaires menu).</summary>
Public Class VerifServDns

End Class
