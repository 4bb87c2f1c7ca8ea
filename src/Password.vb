Imports MySqlConnector

Namespace Passwordstate

    Public Class Password

        Private Shared Function NewCommand(ByVal Sql As String, ByVal LinkedURLID As Object) As MySqlCommand
            Dim cmd As New MySqlCommand(Sql, New MySqlConnection(ConfigurationManager.ConnectionStrings("Passwords").ConnectionString))
            cmd.Parameters.AddWithValue("@LinkedURLID", LinkedURLID)
            Return cmd
        End Function

        Public Shared Function QueryLinkedURL(ByVal LinkedURLID As String) As DataTable
            Dim dt As New DataTable
            Using cmd As MySqlCommand = NewCommand("SELECT URL, WebUser_ID, WebPassword_ID FROM LinkedURLs WHERE LinkedURLID = @LinkedURLID", LinkedURLID)
                ' Fill opens and closes the connection itself; a LinkedURLID with no row leaves
                ' the table with its columns and zero rows.
                Call New MySqlDataAdapter(cmd).Fill(dt)
            End Using
            Return dt
        End Function

        Public Shared Sub UpdateLinkedURL(ByVal LinkedURLID As Integer, ByVal URL As String, ByVal WebUser_ID As String, ByVal WebPassword_ID As String)
            ' Declaring conn in the same Using ties the connection that NewCommand created to the
            ' end of this block.
            Using cmd As MySqlCommand = NewCommand("UPDATE LinkedURLs SET URL = @URL, WebUser_ID = @WebUser_ID, WebPassword_ID = @WebPassword_ID WHERE LinkedURLID = @LinkedURLID", LinkedURLID), conn As MySqlConnection = cmd.Connection
                cmd.Parameters.AddWithValue("@URL", URL)
                cmd.Parameters.AddWithValue("@WebUser_ID", WebUser_ID)
                cmd.Parameters.AddWithValue("@WebPassword_ID", WebPassword_ID)
                ' Unlike Fill, ExecuteNonQuery needs an open connection.
                conn.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Sub

    End Class

End Namespace
