' Stand-in for the program's update service (TaxProUpdate.Updater), which is not part of its files:
' there is no update server here, so an update is never downloaded or applied.
Namespace TaxProUpdate
    Public Class Updater
        ''' <summary>Returns False: the update at strUpdateLink was not applied.</summary>
        Public Shared Function Update(ByVal strUpdateLink As String) As Boolean
            Return False
        End Function
    End Class
End Namespace
