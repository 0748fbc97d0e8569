' Stand-in for the DevSolutionsCryptLib COM component: there is no COM here and no registry
' serves it. Its licence unlock stays in force: no key unlocks this copy, so Encrypt and Decrypt
' do no work, leave the output alone and return ErrorLocked.
Namespace DevSolutionsCryptLib
    Public Class DSCrypt
        Public Const ErrorLocked As Integer = 1

        Public Function UnlockKey(ByVal key As Object) As Integer
            Return ErrorLocked
        End Function

        Public Function Encrypt(ByVal input As Object, ByVal password As Object, ByRef output As Object) As Integer
            Return ErrorLocked
        End Function

        Public Function Decrypt(ByVal input As Object, ByVal password As Object, ByRef output As Object) As Integer
            Return ErrorLocked
        End Function
    End Class
End Namespace
