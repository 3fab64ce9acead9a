Imports System.Reflection
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup

''' <summary>What the host fills before it calls the library, and ways to act on a dialog as a user does.</summary>
Public Module TestSupport
    ''' <summary>Opens myCon and fills WSREC and WKSREC as the example host does.</summary>
    Public Sub Host()
        WSREC = New SuRec With {.DBDir = "clinic", .JinryoDir = "jinryo", .MisDir = "mis", .DBEtc = "4",
                                .Setup42 = "N", .Setup84 = "N", .Setup111 = "2", .notDrugInfo = False, .PassYn = True}
        WKSREC = New KwaSuRec(99) {}
        WKSREC(1) = New KwaSuRec With {.kSaup = "01", .kSetup11 = "N"}
        If myCon Is Nothing OrElse myCon.State <> ConnectionState.Open Then
            myCon = New MySqlConnection(ConnectionString(WSREC.DBDir))
            myCon.Open()
        End If
    End Sub

    ''' <summary>Runs sql on db with @p0, @p1 … taken from args (own connection).</summary>
    Public Sub Sql(db As String, sqlText As String, ParamArray args() As Object)
        Using con As New MySqlConnection(ConnectionString(db))
            con.Open()
            Using cmd As New MySqlCommand(sqlText, con)
                For i = 0 To args.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, args(i))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Once a visible form of type T shows, runs act on it (inside its modal loop); closes it after 20 s if still open.</summary>
    Public Sub WhenShown(Of T As Form)(act As Action(Of T))
        Dim started = Date.Now
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick,
            Sub()
                Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                If f Is Nothing Then
                    If (Date.Now - started).TotalSeconds > 20 Then tm.Stop()
                    Return
                End If
                tm.Stop()
                Try
                    act(f)
                Finally
                    Dim guard As New Timer With {.Interval = 20000}
                    AddHandler guard.Tick, Sub()
                                               guard.Stop()
                                               If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                                           End Sub
                    guard.Start()
                End Try
            End Sub
        tm.Start()
    End Sub

    ''' <summary>Reads and closes each message box, as the user does, until the timer is stopped.</summary>
    Public Function Answering(seen As List(Of String)) As Timer
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                For Each f In Application.OpenForms.OfType(Of Form)().Where(Function(x) x.Visible AndAlso x.GetType().Name = "MessageBoxForm").ToList()
                                    seen.Add(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)?.GetValue(f) & "")
                                    f.Close()
                                Next
                            End Sub
        tm.Start()
        Return tm
    End Function

    ''' <summary>Calls a control's protected On… method, as the user's input would.</summary>
    Public Sub Raise(ctl As Control, method As String, e As EventArgs)
        Dim m = ctl.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing)
        m.Invoke(ctl, {e})
    End Sub

    ''' <summary>Presses a key on a control.</summary>
    Public Sub Press(ctl As Control, key As Keys)
        Raise(ctl, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    ''' <summary>A control of the form by name (the designers' controls are Friend).</summary>
    Public Function Ctl(Of T As Control)(f As Form, name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Clicks a cell (or, with header, the column header above it) of a spread's active sheet.</summary>
    Public Sub Click(spr As FarPoint.Win.Spread.FpSpread, row As Integer, col As Integer, Optional button As MouseButtons = MouseButtons.Left, Optional header As Boolean = False)
        Dim r = spr.GetCellRectangle(0, 0, row, col)
        Raise(spr, "OnMouseDown", New MouseEventArgs(button, 1, r.X + r.Width \ 2, If(header, r.Y - 4, r.Y + r.Height \ 2), 0))
    End Sub

    ''' <summary>Double-clicks a cell of a spread's active sheet with the left button.</summary>
    Public Sub DoubleClickCell(spr As FarPoint.Win.Spread.FpSpread, row As Integer, col As Integer)
        Dim r = spr.GetCellRectangle(0, 0, row, col)
        Dim e As New MouseEventArgs(MouseButtons.Left, 2, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        Raise(spr, "OnMouseDown", e)
        Raise(spr, "OnMouseDoubleClick", e)
    End Sub
End Module
