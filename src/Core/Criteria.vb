Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>
    ''' The conditions of a retrieve, turned into its WHERE clause with each value a parameter.
    ''' </summary>
    Public Class Criteria
        Private ReadOnly _clause As New System.Text.StringBuilder()
        Private ReadOnly _values As New List(Of Object)

        ''' <summary>
        ''' Adds the condition "field operator value". The last argument is the word that joins it to
        ''' the conditions before it; empty means AND.
        ''' </summary>
        Public Sub Add(ByVal field As String, ByVal op As String, ByVal value As Object, ByVal conjunction As String)
            If _values.Count > 0 Then _clause.Append(" ").Append(If(conjunction = "", "AND", conjunction)).Append(" ")
            _clause.Append(field).Append(" ").Append(op).Append(" @p").Append(_values.Count)
            _values.Add(value)
        End Sub

        ''' <summary>
        ''' Runs the query with the conditions appended as its WHERE clause.
        ''' </summary>
        Friend Function Retrieve(ByVal sql As String) As DataTable
            If _values.Count > 0 Then sql &= " WHERE " & _clause.ToString()
            Return Query(sql, _values.ToArray())
        End Function
    End Class
End Namespace
