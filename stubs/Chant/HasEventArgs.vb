' Stand-in for Chant.Shared's HasEventArgs: NChantTTS raises HasEvent with it when an event
' waits in its event resource list.
Namespace [Shared]
    Public Class HasEventArgs
        Inherits EventArgs
    End Class
End Namespace
