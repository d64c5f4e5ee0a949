Imports System.Configuration
Imports MySqlConnector

Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>Runs SQL on the database of the connection string "LabDb", its values as the parameters @p0, @p1, ...</summary>
    Friend NotInheritable Class DataAccess
        ''' <summary>
        ''' Each call opens its own connection, binds the values by position and hands the command
        ''' to fnRun. The connection and command are disposed once fnRun returns, so fnRun must
        ''' finish all reading inside itself, as GetTable does by filling a DataTable.
        ''' </summary>
        Friend Shared Function Run(Of T)(ByVal sSql As String, ByVal oValues As Object(), ByVal fnRun As Func(Of MySqlCommand, T)) As T
            Using con As New MySqlConnection(ConfigurationManager.ConnectionStrings("LabDb").ConnectionString)
                con.Open()
                Using cmd As New MySqlCommand(sSql, con)
                    ' oValues must not be Nothing. An empty array binds no parameters, and value i
                    ' becomes @p{i}, so SQL naming @p3 needs at least four values.
                    For i As Integer = 0 To oValues.Length - 1
                        cmd.Parameters.AddWithValue("@p" & i, oValues(i))
                    Next
                    Return fnRun(cmd)
                End Using
            End Using
        End Function

        Friend Shared Function GetTable(ByVal sSql As String, ByVal ParamArray oValues As Object()) As DataTable
            Return Run(sSql, oValues, Function(cmd)
                                          Dim dt As New DataTable
                                          Using da As New MySqlDataAdapter(cmd)
                                              ' Fill copies every row into dt before the
                                              ' connection closes, so the returned table stays
                                              ' usable after Run disposes the connection.
                                              da.Fill(dt)
                                          End Using
                                          Return dt
                                      End Function)
        End Function
    End Class
End Namespace
