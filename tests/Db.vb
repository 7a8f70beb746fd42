Imports System.Data.SqlClient

''' <summary>Reads and sets rows in the stand-in server, as the programs' own connections do.</summary>
Public Module Db
    Public Function Connect(catalog As String) As SqlConnection
        Dim c As New SqlConnection("Server=127.0.0.1,1433;User ID=puser01;Password=YOUR_PASSWORD;Initial Catalog=" & catalog)
        c.Open()
        Return c
    End Function

    ''' <summary>Runs sql with parameters given as name, value pairs; returns its rows.</summary>
    Public Function Query(catalog As String, sql As String, ParamArray p() As Object) As DataTable
        Using c = Connect(catalog), cmd As New SqlCommand(sql, c)
            For i = 0 To p.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(p(i)), If(p(i + 1), DBNull.Value))
            Next
            Dim t As New DataTable
            Using r = cmd.ExecuteReader()
                t.Load(r)
            End Using
            Return t
        End Using
    End Function

    Public Function Value(catalog As String, sql As String, ParamArray p() As Object) As Object
        Dim t = Query(catalog, sql, p)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function
End Module
