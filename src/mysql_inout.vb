Imports MySql.Data
Imports MySql.Data.MySqlClient

Public Class mysql_inout

    Public mysql_version As String
    Public mysql_result As String
    Public mysql_user_id As String
    Public mysql_user_pass As String
    Public mysql_database_query As String
    Public mysql_source_server As String
    ''' <summary>
    ''' Holds the last error message. It is only written on failure, so check for "mmm_err" or False
    ''' first.
    ''' </summary>
    Public mysql_failed_return As String
    Public Property credMysqlCred As New Net.NetworkCredential

    ''' <summary>
    ''' Returns True when the fields are set. It returns False with the reason in
    ''' mysql_failed_return on a bad part count or an exception. Call this before the other methods,
    ''' which build their connection from these fields.
    ''' </summary>
    Public Function mysql_connection_info_builder(ByVal strConnectionInfo As String)

        'Used to translate concatenated connection information to connection credentials class and variables

        Try

            Dim strSplit As String() = Split(strConnectionInfo, "::")

            ' Needs exactly five "::"-separated parts. Part 0 is ignored, and parts 1 to 4 are
            ' server, database, user and password. For example, "x::srv::db::u::p" gives server
            ' "srv" and database "db".
            If strSplit.Count = 5 Then
                mysql_source_server = strSplit(1)
                mysql_database_query = strSplit(2)
                credMysqlCred.UserName = strSplit(3)
                credMysqlCred.Password = strSplit(4)
            Else
                mysql_failed_return = "Connection format invalid.  Must be: SERVER::DATABASE::USERNAME::PASSWORD"
                Return False
            End If

        Catch ex As Exception
            mysql_failed_return = ex.Message
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Returns the server version, or "mmm_err" if a MySqlException is raised. The connection is
    ''' closed in every case.
    ''' </summary>
    Public Function mysql_getversion() As String

        Dim myConnection As MySqlConnection = New MySqlConnection("Database=" & mysql_database_query & ";Data Source=" & mysql_source_server & ";User Id=" & credMysqlCred.UserName & ";Password=" & credMysqlCred.Password)

        Try
            'Try open the database connection
            myConnection.Open()
            mysql_version = myConnection.ServerVersion.ToString()
        Catch myException As MySqlException
            mysql_failed_return = myException.Message
            mysql_version = "mmm_err"
        Finally
            'Close the database connection
            myConnection.Close()
        End Try

        Return mysql_version

    End Function

    ''' <summary>
    ''' Each row becomes one line. Lines are joined by line breaks, and TrimEnd removes the trailing
    ''' break and any trailing spaces of the last line. No rows gives "".
    ''' </summary>
    Public Function mysql_sql_execute(ByVal strStatement As String) As String

        Dim strMySQLResult As New Text.StringBuilder
        Dim myConnection As MySqlConnection = New MySqlConnection("Database=" & mysql_database_query & ";Data Source=" & mysql_source_server & ";User Id=" & credMysqlCred.UserName & ";Password=" & credMysqlCred.Password)

        Try

            'Try open the database connection
            myConnection.Open()
            mysql_result = ""

            Dim myCommand As MySqlCommand = New MySqlCommand(strStatement, myConnection)

            'Main code to execute the SQL command provided to this function
            Dim myRReader As MySqlDataReader = myCommand.ExecuteReader

            'Loop through each row returned
            mysql_result = ""
            While myRReader.Read()
                Dim intFieldCount As Integer = myRReader.VisibleFieldCount()
                Dim strBuiltString As String = ""

                ' The loop runs one step past the last field, and that step adds nothing. A row of
                ' "a", "b", "c" becomes "a: b: c".
                For i = 0 To intFieldCount

                    If i = intFieldCount Then
                        'Do nothing and do not add a line break
                    ElseIf i = intFieldCount - 1 Then
                        'Add the last field
                        strBuiltString = strBuiltString & If(myRReader.IsDBNull(i), "", myRReader.GetString(i))
                    Else
                        strBuiltString = strBuiltString & If(myRReader.IsDBNull(i), "", myRReader.GetString(i)) & ": "
                    End If

                Next

                'Loop through the last column and add a line feed
                mysql_result = strMySQLResult.AppendLine(strBuiltString).ToString
            End While

            'Trim the last line feed off the end
            mysql_result = mysql_result.TrimEnd

            'Cleanup
            myRReader.Close()

        Catch myException As MySqlException
            mysql_failed_return = myException.Message
            mysql_result = "mmm_err"
        Finally
            'Futile attempt at resetting connections when the MySQL server changes passwords without notifying, but throws 1045 errors to illicit a change
            myConnection.Close()
        End Try

        Return mysql_result

    End Function

    ''' <summary>
    ''' Behaves the same as mysql_sql_execute.
    ''' </summary>
    Public Function mysql_sql_query(ByVal strStatement As String) As String

        Dim myConnection As MySqlConnection = New MySqlConnection("Database=" & mysql_database_query & ";Data Source=" & mysql_source_server & ";User Id=" & credMysqlCred.UserName & ";Password=" & credMysqlCred.Password)
        Dim strMySQLResult As New Text.StringBuilder

        Try
            'Try open the database connection
            myConnection.Open()

            Dim myCommand As MySqlCommand = New MySqlCommand(strStatement, myConnection)

            'Main code to execute the SQL command provided to this function
            Dim myRReader As MySqlDataReader = myCommand.ExecuteReader

            'Loop through each row returned
            mysql_result = ""
            While myRReader.Read()
                Dim intFieldCount As Integer = myRReader.VisibleFieldCount()
                Dim strBuiltString As String = ""

                For i = 0 To intFieldCount

                    If i = intFieldCount Then
                        'Do nothing and do not add a line break
                    ElseIf i = intFieldCount - 1 Then
                        'Add the last field
                        strBuiltString = strBuiltString & If(myRReader.IsDBNull(i), "", myRReader.GetString(i))
                    Else
                        strBuiltString = strBuiltString & If(myRReader.IsDBNull(i), "", myRReader.GetString(i)) & ": "
                    End If

                Next

                'Loop through the last column and add a line feed
                mysql_result = strMySQLResult.AppendLine(strBuiltString).ToString
            End While

            'Trim the last line feed off the end
            mysql_result = mysql_result.TrimEnd

            'Cleanup
            myRReader.Close()

        Catch myException As MySqlException
            mysql_failed_return = myException.Message
            mysql_result = "mmm_err"
        Finally
            'Futile attempt at resetting connections when the MySQL server changes passwords without notifying, but throws 1045 errors to illicit a change
            myConnection.Close()
        End Try

        Return mysql_result

    End Function

End Class
