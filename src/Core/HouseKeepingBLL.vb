Namespace Cylaza.Sysatro.CAS.Core
    Public Class HouseKeepingBLL
        Public Function Getlocation() As DataTable
            Return Query("SELECT HL_CODE, LOCATION, BUILDING, FLOOR FROM HK_LOCATION ORDER BY HL_CODE")
        End Function

        Public Function GetBeds() As DataTable
            Return Query("SELECT BD_CODE, NS, BDC_NO FROM BED_MASTER ORDER BY BD_CODE")
        End Function

        ''' <summary>
        ''' The user's saved rows: each carries a location code or a bed code, the other null.
        ''' </summary>
        Public Function GetUserGroupSettings(ByVal usercode As String) As DataTable
            Return Query("SELECT HL_CODE, BD_CODE FROM HK_USER_GROUP_SETTINGS WHERE USERCODE = @p0", usercode)
        End Function

        ''' <summary>
        ''' Replaces the user's saved locations and beds with the DTO's lists in one transaction.
        ''' True when saved; False, with the failure logged, when the database refused it.
        ''' </summary>
        Public Function SaveUserSettings(ByVal settings As Domain.HouseKeepingDto) As Object
            Try
                Using con As SqliteConnection = Open(), tran As SqliteTransaction = con.BeginTransaction()
                    Execute(con, "DELETE FROM HK_USER_GROUP_SETTINGS WHERE USERCODE = @p0", settings.usercode)
                    For Each loc As Domain.LocationDto In settings.location
                        Execute(con, "INSERT INTO HK_USER_GROUP_SETTINGS (USERCODE, HL_CODE) VALUES (@p0, @p1)", settings.usercode, loc.hlcode)
                    Next
                    For Each bed As Domain.BedsDto In settings.beds
                        Execute(con, "INSERT INTO HK_USER_GROUP_SETTINGS (USERCODE, BD_CODE) VALUES (@p0, @p1)", settings.usercode, bed.bdcode)
                    Next
                    tran.Commit()
                End Using
                Return True
            Catch ex As Exception
                Call New GenFunction().AddToLogFile("Method : SaveUserSettings , Exception: " & ex.Message, ex, "", "")
                Return False
            End Try
        End Function
    End Class
End Namespace
