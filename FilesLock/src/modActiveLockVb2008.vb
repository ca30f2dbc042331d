Module modActiveLockVb2008

    ''' <summary>
    ''' The program's licence check: True only when the ActiveLock library accepts the stored key,
    ''' False when it refuses it or fails.
    ''' </summary>
    Public Function InitActivelock() As Boolean
        Try
            Dim lic As New ActiveLock.Licence(Application.ProductName)
            lic.Validate(My.Settings.LicKey)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module
