Imports System.Configuration
Imports System.Data
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>Reads the indents (stock requests) raised to a store counter.</summary>
    Public Class IndentSearchBLL

        ''' <summary>The store's indents ordered by IN_NO: all of them when indentNo is empty, else
        ''' the one whose IN_NO equals it.</summary>
        Public Function INTwiseSearch(indentNo As String, storeCounter As String) As DataTable
            Dim dt As New DataTable
            Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("PharmacyStore").ConnectionString)
                Using cmd As New NpgsqlCommand("SELECT inc_slno, in_no, ind_date, ouc_desc FROM indent " &
                        "WHERE store_counter = @store AND (@in_no = '' OR in_no = @in_no) ORDER BY in_no", con)
                    cmd.Parameters.AddWithValue("store", storeCounter)
                    cmd.Parameters.AddWithValue("in_no", indentNo)
                    Using da As New NpgsqlDataAdapter(cmd)
                        da.Fill(dt)
                    End Using
                End Using
            End Using
            Return dt
        End Function
    End Class
End Namespace
