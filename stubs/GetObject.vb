' Stand-in for the runtime's GetObject where there is no COM: with no running-object table,
' GetObject(, "Class") always raises error 429. With no path this returns the one running instance
' of the class in this process, made on the first call through CreateObject (which raises what it
' raises when no class fits); with a path it hands on to the runtime's GetObject.
Module RunningObjects
    Private ReadOnly Running As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

    Public Function GetObject(Optional ByVal PathName As String = Nothing, Optional ByVal [Class] As String = Nothing) As Object
        If Not String.IsNullOrEmpty(PathName) Then
            Return Microsoft.VisualBasic.Interaction.GetObject(PathName, [Class])
        End If
        SyncLock Running
            If Not Running.ContainsKey([Class]) Then
                Running([Class]) = CreateObject([Class])
            End If
            Return Running([Class])
        End SyncLock
    End Function
End Module
