Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>
    ''' One user's house keeping settings as the page saves them: the ticked locations and beds.
    ''' </summary>
    Public Class HouseKeepingDto
        Public Property usercode As String
        Public Property location As List(Of LocationDto)
        Public Property beds As List(Of BedsDto)
    End Class
End Namespace
