' Stand-in for the maker's pelnodexModCommon helper classes (CsText, DateUtils, CsUtil.Helpers.CsMariaServer,
' the admin base list BaseListData / clsBaseList, and the browser-runtime installers CsChromiumWebBrowser
' and frmprogress), which can't be had here. The base list is the table baselist (bl_key, bl_subkey,
' bl_value) of WSREC.DBDir.
Imports MySql.Data.MySqlClient

Namespace pelnodexModCommon

    Public Class CsText
        ''' <summary>Display text of an eligibility-notice (nmsgdis) kind, with its special code when given.</summary>
        Public Shared Function GetNmsgDisIndex(index As String, Optional specialKiho As String = "") As String
            index = Trim(index & "")
            specialKiho = Trim(specialKiho & "")
            Return If(specialKiho = "", index, $"{index} ({specialKiho})")
        End Function
    End Class

    Public Class DateUtils
        ''' <summary>The first day of every month from the month of fromDate to the month of toDate.</summary>
        Public Shared Iterator Function LoopMonthRange(fromDate As Date, toDate As Date) As IEnumerable(Of Date)
            Dim d = New Date(fromDate.Year, fromDate.Month, 1)
            Dim last = New Date(toDate.Year, toDate.Month, 1)
            While d <= last
                Yield d
                d = d.AddMonths(1)
            End While
        End Function
    End Class

    ''' <summary>The admin base list: values by key and sub-key.</summary>
    Public Class clsBaseList
        Private Const Table As String = "baselist"

        Public Shared Function Exists(key As String, subKey As String) As Boolean
            Return GetValue(key, subKey) IsNot Nothing
        End Function

        ''' <summary>The value, or Nothing when it is not set.</summary>
        Public Shared Function GetValue(key As String, subKey As String) As String
            If Not modCommon.TableExists(modCommon.WSREC.DBDir, Table) Then Return Nothing
            Using dr = modCommon.ParamReader("SELECT bl_value FROM baselist WHERE bl_key = @k AND bl_subkey = @s LIMIT 1", modCommon.WSREC.DBDir, "@k", key, "@s", subKey)
                If dr.Read() Then Return dr(0) & ""
            End Using
            Return Nothing
        End Function

        Public Shared Sub SetValue(key As String, subKey As String, value As String)
            modCommon.TableCreate(modCommon.myCon, "", modCommon.WSREC.DBDir, Table)
            Dim dr = modCommon.ParamReader("REPLACE INTO baselist (bl_key, bl_subkey, bl_value) VALUES (@k, @s, @v)", modCommon.WSREC.DBDir, "@k", key, "@s", subKey, "@v", value)
            dr.Close()
        End Sub
    End Class

    Public Class BaseListData
        ''' <summary>The base-list switches, read when asked.</summary>
        Public Shared ReadOnly Property BaseListR As New BaseListValues

        Public Class BaseListValues
            Public ReadOnly Property 기타 As New EtcValues
        End Class

        Public Class EtcValues
            ''' <summary>Show eligibility notices with the patient's classification pop-up (기타 / Use자격확인환자알림 = Y).</summary>
            Public ReadOnly Property Use자격확인환자알림 As Boolean
                Get
                    Dim v = UCase(Trim(clsBaseList.GetValue("기타", "Use자격확인환자알림") & ""))
                    Return v = "Y" OrElse v = "1" OrElse v = "TRUE"
                End Get
            End Property
        End Class

        Public Class CsMedi
            ''' <summary>The MediLink drug-information key registered in the admin settings (CsMedi / Key); "" when none.</summary>
            Public Shared Async Function GetKey() As Task(Of String)
                Return Await Task.Run(Function() Trim(clsBaseList.GetValue("CsMedi", "Key") & ""))
            End Function
        End Class
    End Class

    ''' <summary>The Chromium runtime: nothing is downloaded here; its presence is recorded for this machine.</summary>
    Public Class CsChromiumWebBrowser
        Public Shared Sub FileDownload()
            RuntimePresent()
        End Sub

        Friend Shared Sub RuntimePresent()
            Try
                clsBaseList.SetValue("cef설치유무", Environment.MachineName, "Y")
            Catch ex As MySqlException
                Trace.WriteLine("cef설치유무: " & ex.Message)
            End Try
        End Sub
    End Class

    ''' <summary>The runtime installer's progress window: nothing to install here; records the runtime as present.</summary>
    Public Class frmprogress
        Public Shared Function ShowVCRedistInstallProgressAsync(Optional showProgress As Boolean = True) As Task
            CsChromiumWebBrowser.RuntimePresent()
            Return Task.CompletedTask
        End Function
    End Class

End Namespace

Namespace pelnodexModCommon.CsUtil.Helpers

    ''' <summary>Its own connection to a database of this machine's MariaDB, for async readers.</summary>
    Public Class CsMariaServer
        Implements IDisposable

        Private ReadOnly _con As MySqlConnection

        Public Sub New(db As String)
            _con = New MySqlConnection(modCommon.ConnectionString(db))
        End Sub

        Public Async Function GetReaderAsync(sql As String) As Task(Of MySqlDataReader)
            Return Await Task.Run(Function()
                                      If _con.State <> ConnectionState.Open Then _con.Open()
                                      Using cmd As New MySqlCommand(sql, _con)
                                          Return cmd.ExecuteReader()
                                      End Using
                                  End Function)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _con.Dispose()
        End Sub
    End Class

End Namespace
