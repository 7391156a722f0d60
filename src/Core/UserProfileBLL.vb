Namespace Cylaza.Sysatro.CAS.Core
    Public Class UserProfileBLL
        ''' <summary>
        ''' The users that match the criteria, with their code, name and active flag.
        ''' </summary>
        Public Function RetrieveAsDt(ByVal crit As Criteria) As DataTable
            Return crit.Retrieve("SELECT UserCode, UserName, Active FROM USER_PROFILE")
        End Function
    End Class
End Namespace
