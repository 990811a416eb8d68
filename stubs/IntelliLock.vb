' Stand-in for IntelliLock.Licensing (the licensing runtime that a protection tool adds to a built
' program; a source build has none). It grants nothing: there is no licence and no trial day left,
' and the hardware id is only a digest of this machine's name and machine-id, never a key.
Namespace IntelliLock.Licensing
    Public NotInheritable Class HardwareID
        Public Shared Function GetHardwareID(cpu As Boolean, hdd As Boolean, board As Boolean, mac As Boolean, os As Boolean, bios As Boolean) As String
            Dim id = ""
            If IO.File.Exists("/etc/machine-id") Then id = IO.File.ReadAllText("/etc/machine-id").Trim()
            Dim seed = String.Join("|", Environment.MachineName, id, cpu, hdd, board, mac, os, bios)
            Using sha As Security.Cryptography.SHA1 = Security.Cryptography.SHA1.Create()
                Dim hex = BitConverter.ToString(sha.ComputeHash(Text.Encoding.UTF8.GetBytes(seed))).Replace("-", "")
                Return String.Join("-", Enumerable.Range(0, 5).Select(Function(i) hex.Substring(i * 4, 4)))
            End Using
        End Function
    End Class

    Public NotInheritable Class EvaluationMonitor
        Public Shared ReadOnly Property CurrentLicense As New EvaluationLicense
    End Class

    ' No trial is granted: zero days, zero used, so the login form reports 0 days left.
    Public NotInheritable Class EvaluationLicense
        Public ReadOnly Property ExpirationDays As Integer = 0
        Public ReadOnly Property ExpirationDays_Current As Integer = 0
    End Class
End Namespace
