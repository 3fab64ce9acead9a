' Runs a SELECT on a shared MariaDB connection that is opened before the query and closed and
' disposed right after, so each call works on a new connection.
Imports MySql.Data.MySqlClient

Public Class clsMyCon
    ''コネクションと認証
    Private Shared _svCon As MySqlConnection

    ''' <summary>
    ''' The getter creates a connection whenever the field is empty, so reading it never yields
    ''' Nothing.
    ''' </summary>
    Private Shared Property svCon As MySqlConnection
        Get
            If _svCon Is Nothing Then
                _svCon = New MySqlConnection()
            End If
            Return _svCon
        End Get
        Set(value As MySqlConnection)
            _svCon = value
        End Set
    End Property

    Public Shared Function GetSvConData(Sql As String) As DataTable
        Call pelnodexModCommon.modCommon.ServerConnectMariaDB(svCon)
        Dim Dt As DataTable = pelnodexModCommon.modCommon.My_SELECT(svCon, Sql, "manual")

        Call CloseSvCon()
        Return Dt

    End Function

    Private Sub Bula(sql As String)

    End Sub
    Private Shared Sub CloseSvCon()
        If svCon Is Nothing = False Then
            svCon.Close()
            svCon.Dispose()
            ' Clearing the field makes the next read of svCon build a new connection instead of
            ' returning the disposed one.
            svCon = Nothing
        End If

    End Sub


End Class
