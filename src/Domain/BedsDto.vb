Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>
    ''' One ticked bed; SaveUserSettings stores its bdcode in BD_CODE.
    ''' </summary>
    Public Class BedsDto
        Public Property bdcode As String
    End Class
End Namespace
