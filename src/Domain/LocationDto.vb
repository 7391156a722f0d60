Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>
    ''' One ticked location; SaveUserSettings stores its hlcode in HL_CODE.
    ''' </summary>
    Public Class LocationDto
        Public Property hlcode As Integer
    End Class
End Namespace
