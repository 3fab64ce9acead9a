' The example host: opens the clinic's connection, fills the host's globals, starts the one
' torneNor entry point named by the first argument with the remaining arguments, and prints every
' ByRef value and the return value once the call (and any window it left open) has finished.
Imports System.Reflection
Imports System.Threading
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup
Imports torneNor

Module Program
    Private a(24) As String
    Private callbackValue As Object

    <STAThread>
    Function Main(args As String()) As Integer
        Console.OutputEncoding = New Text.UTF8Encoding(False)
        If args.Length = 0 Then
            Console.Error.WriteLine("usage: Example.exe <entry point> [arguments...]")
            Return 2
        End If
        For i = 0 To a.Length - 1
            a(i) = If(i < args.Length, args(i), "")
        Next

        Application.EnableVisualStyles()
        ' Continuations of the Async entry points run on this thread's message loop.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())

        ' What the host program fills before it calls the library. The connection settings are the
        ' TORNENOR_DB_HOST/PORT/USER/PASSWORD environment variables (defaults localhost, 3306, clinic, clinic).
        WSREC = New SuRec With {.DBDir = "clinic", .JinryoDir = "jinryo", .MisDir = "mis", .DBEtc = "4",
                                .Setup42 = "N", .Setup84 = "N", .Setup111 = "2", .notDrugInfo = False, .PassYn = True}
        WKSREC = New KwaSuRec(99) {}
        WKSREC(1) = New KwaSuRec With {.kSaup = "01", .kSetup11 = "N"}   ' branch "01"
        myCon = New MySqlConnection(ConnectionString(WSREC.DBDir))
        myCon.Open()
        Dim usr As New userRecord With {.ID = "admin", .Name = "관리자"}

        Dim s As New clsSeek, r As Object = Nothing, p As Object() = {}
        Dim o(9) As String, n As Integer, codes As String() = Nothing
        For i = 0 To o.Length - 1 : o(i) = "" : Next

        Try
            Select Case a(0)
                Case "PTSearch" : r = s.PTSearch(WSREC, myCon, a(1), a(2), a(3), o(0), o(1), o(2), o(3), o(4), o(5)) : p = {"return", r, "Ptcode", a(2), "PtGubun", a(3), "RNum", o(0), "RJuso", o(1), "Rbunji", o(2), "RGubun", o(3), "RYakching", o(4), "Rdong", o(5)}
                Case "PatientSearch" : r = s.PatientSearch(a(1)) : p = {"return", r}
                Case "InjukSearch" : s.InjukSearch(WSREC, myCon, a(1), a(2), a(3)) : p = {"sCode", a(2)}
                Case "InjukSearch2" : s.InjukSearch2(WSREC, myCon, a(1), a(2), a(3)) : p = {"sCode", a(2)}
                Case "SkSearch" : s.SkSearch(WSREC, myCon, a(1), a(3), o(0), a(2), a(4), Bo(5), Bo(6)) : p = {"Code", a(3), "Myung", o(0)}
                Case "YsSearch" : s.YsSearch(WSREC, myCon, a(2), a(3), o(0), Arg(1, "Y"), Bo(4)) : p = {"ReturnCode", o(0)}
                Case "IbSearch" : r = s.IbSearch(WSREC, WKSREC, myCon, a(1), a(2), a(3), a(4), a(5), Bo(6), codes, Bo(7)) : p = {"return", r, "sCode", a(3), "sCodes", codes}
                Case "IbSearchF" : r = s.IbSearchF(WSREC, WKSREC, myCon, a(1), a(2), a(3), a(4), a(5)) : p = {"return", r, "sCode", a(3)}
                Case "KtSearch" : s.KtSearch(WSREC, myCon, a(1), o(0), a(2)) : p = {"RtCode", o(0)}
                Case "BrSearch" : s.BrSearch(WSREC, myCon, a(1), o(0), a(2)) : p = {"RtCode", o(0)}
                Case "ItSearch" : s.ItSearch(WSREC, myCon, a(1), a(2), o(0), a(3), "", a(4)) : p = {"bsCode", o(0)}
                Case "SungSearch" : s.SungSearch(WSREC, myCon, a(1), n) : p = {"Code", a(1), "Dup", n}
                Case "SiteListSearch" : r = s.SiteListSearch(WSREC, myCon, a(1), a(2), a(3), a(4)) : p = {"return", r, "gCode", a(2), "Myung", a(3), "tel", a(4)}
                Case "ShowCGmSearch" : r = s.ShowCGmSearch(WSREC, myCon, a(1), a(2), a(3), a(4)) : p = {"return", r, "gCode", a(2), "Myung", a(3), "tel", a(4)}
                Case "IRYsSearch" : s.IRYsSearch(WSREC, myCon, a(1), a(2)) : p = {"Code", a(1)}
                Case "YakgaBigubSearch" : s.YakgaBigubSearch(WSREC, myCon, a(1), a(2)) : p = {"yCode", a(1), "ysMyung", a(2)}
                Case "McSearch" : s.McSearch(WSREC, myCon, a(1), a(2), a(3)) : p = {"Code", a(3)}
                Case "jnQuery" : r = s.jnQuery(WSREC, myCon, a(1), a(2), a(3), a(4), a(5), Arg(6, "Y"), Arg(7, "01")) : p = {"return", r, "sCode", a(4)}
                Case "JnSearch" : r = s.JnSearch(WSREC, myCon, a(1), o(0)) : p = {"return", r, "ReturnCode", o(0)}
                Case "SoSearch" : r = s.SoSearch(WSREC, myCon, a(1), a(2), Bo(3)) : p = {"return", r, "Code", a(2)}
                Case "SoSearchCallback" : s.SoSearch(a(1), New Action(Of Object)(Sub(m) callbackValue = m), Bo(2)) : p = {"callback", Nothing}
                Case "SoSearch2" : r = s.SoSearch2(a(1), Bo(2)) : p = {"return", r}
                Case "JHsearch" : r = s.JHsearch(WSREC, myCon, a(1), o(0), o(1)) : p = {"return", r, "Code", o(0), "Myung", o(1)}
                Case "BoSeek" : r = s.BoSeek(WSREC, myCon, o(0), o(1), o(2)) : p = {"return", r, "Code", o(0), "Myung", o(1), "Juso", o(2)}
                Case "dpSearch" : r = s.dpSearch(WSREC, myCon, a(1), a(2), o(0)) : p = {"return", r, "rCode", o(0)}
                Case "dpSearchModel"
                    Dim dp As New DpModel
                    r = s.dpSearch(a(1), a(2), dp) : p = {"return", r, "refDp", dp}
                Case "DRGSearch" : r = s.DRGSearch(usr) : p = {"return", r}
                Case "MRDicSeek" : s.MRDicSeek(a(1), a(2)) : p = {"FindCode", a(1), "FindName", a(2)}
                Case "YeChasu" : r = s.YeChasu(a(1)) : p = {"return", r}
                Case "ShowClassificationList" : s.ShowClassificationList(usr)
                Case "SkRead" : r = s.SkRead(a(1), a(2), a(3), a(4), a(5), Bo(6, True)) : p = {"return", r}
                Case "GetDataTable_Sk" : r = s.GetDataTable_Sk(a(1), a(2), a(3), a(4), a(5)) : p = {"return", r}
                Case "hySearch" : r = s.hySearch(WSREC, myCon, a(1), a(2), a(3)) : p = {"return", r, "Code", a(2), "Myung", a(3)}
                Case "hyulListSeek" : r = s.hyulListSeek(WSREC, myCon, a(1), o(0), o(1)) : p = {"return", r, "hyCodes", o(0), "hyNames", o(1)}
                Case "hyulListShortSeek" : r = s.hyulListShortSeek(WSREC, myCon, a(1), o(0), o(1)) : p = {"return", r, "hyCodes", o(0), "hyNames", o(1)}
                Case "skAdd" : r = s.skAdd(WSREC, myCon, o(0)) : p = {"return", r, "skCodes", o(0)}
                Case "hyulAdd" : r = s.hyulAdd(WSREC, myCon, a(1), o(0)) : p = {"return", r, "hyCodes", o(0)}
                Case "PopUp_WjBunryu" : If a(2) = "" Then s.PopUp_WjBunryu(a(1)) Else s.PopUp_WjBunryu(a(1), a(2))
                Case "chamgoAdd"
                    ' frmChamgoAdd hands back (spGubun, ysCode, jyDup, ysMyung, spCode, spChamgo, prevRow).
                    Dim del As [Delegate] = New Action(Of String, String, Integer, String, String, String, Integer)(
                        Sub(g, y, d, m, c, t, row) callbackValue = New Object() {g, y, d, m, c, t, row})
                    r = s.chamgoAdd(a(1), a(2), a(3), a(4), a(5), a(6), a(7), a(8), del, a(9), a(10), Val(a(11)), a(12), Bo(13), Bo(14), a(15), a(16), CInt(Arg(17, "-1")))
                    p = {"return", r, "myDel", del, "callback", Nothing}
                Case "skChangeCodeSeek" : r = s.skChangeCodeSeek(a(1), Bo(2)) : p = {"return", r}
                Case "ShowManual" : s.ShowManual(a(1))
                Case "ShowSpecialList" : s.ShowSpecialList()
                Case "ShowSelfMed" : s.ShowSelfMed(a(1), a(2), a(3), a(4))
                Case "ShowAdditionalService" : s.ShowAdditionalService(usr)
                Case "MediInfo" : WSREC.Setup111 = Arg(3, "2") : r = s.MediInfo(WSREC, myCon, a(1), "", a(2)) : p = {"return", r}
                Case "patientMedicineGuide" : WSREC.Setup111 = Arg(4, "2") : r = s.patientMedicineGuide(WSREC, a(1), a(2), "", Bo(3)) : p = {"return", r}
                Case "ChungGuGi" : r = New ChungGuGi().ListShow(a(1), a(2), a(3), a(4), a(5)) : p = {"return", r}
                Case "MrFormList"
                    Dim mrf As New MrFormList
                    r = mrf.Show() : p = {"return", r, "mrfCode", mrf.mrfCode}
                Case "CheckedPage" : n = Val(a(3)) : r = New clsPdfSearch().CheckedPage(a(1), a(2), n) : p = {"return", r, "nowPage", n}
                Case "GetSvConData" : r = clsMyCon.GetSvConData(a(1)) : p = {"return", r}
                Case Else
                    Console.Error.WriteLine("unknown entry point: " & a(0))
                    Return 2
            End Select

            ' Modeless windows (and Async entry points) finish after the call returns: wait for them.
            Do While (TypeOf r Is Task AndAlso Not CType(r, Task).IsCompleted) OrElse
                     Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Visible)
                Application.DoEvents()
                Thread.Sleep(20)
            Loop
        Catch ex As Exception
            Console.Error.WriteLine(ex.ToString())
            Return 1
        End Try

        For i = 0 To p.Length - 2 Step 2
            Console.WriteLine(p(i) & " = " & Describe(If(p(i) = "callback", callbackValue, p(i + 1))))
        Next
        myCon.Close()
        Return 0
    End Function

    Private Function Arg(i As Integer, def As String) As String
        Return If(a(i) = "", def, a(i))
    End Function

    Private Function Bo(i As Integer, Optional def As Boolean = False) As Boolean
        If a(i) = "" Then Return def
        Return a(i) = "1" OrElse a(i).Equals("true", StringComparison.OrdinalIgnoreCase) OrElse a(i).Equals("Y", StringComparison.OrdinalIgnoreCase)
    End Function

    ' One value as text: strings quoted, tables row by row, arrays in brackets, records field by field.
    Private Function Describe(v As Object) As String
        If v Is Nothing Then Return "Nothing"
        If TypeOf v Is String Then Return """" & v & """"
        If TypeOf v Is Task Then
            Dim t = CType(v, Task)
            Return "Task " & t.Status.ToString() & If(t.IsFaulted, ": " & t.Exception.InnerException.ToString(), "")
        End If
        If TypeOf v Is DataTable Then
            Dim dt = CType(v, DataTable)
            Return dt.Rows.Count & " rows: " & String.Join(" | ", dt.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName)) &
                   String.Concat(dt.Rows.Cast(Of DataRow)().Select(Function(row) vbLf & "  " & String.Join(" | ", row.ItemArray)))
        End If
        If TypeOf v Is Array Then Return "[" & String.Join(", ", CType(v, Array).Cast(Of Object)().Select(AddressOf Describe)) & "]"
        Dim ty = v.GetType()
        If ty.IsPrimitive OrElse ty.IsEnum OrElse TypeOf v Is Decimal OrElse TypeOf v Is [Delegate] Then Return v.ToString()
        Dim members = ty.GetFields(BindingFlags.Public Or BindingFlags.Instance).Select(Function(f) f.Name & "=" & Describe(f.GetValue(v))).Concat(
                      ty.GetProperties(BindingFlags.Public Or BindingFlags.Instance).Where(Function(pr) pr.GetIndexParameters().Length = 0).
                      Select(Function(pr) pr.Name & "=" & Describe(pr.GetValue(v))))
        Return ty.Name & " {" & String.Join(", ", members) & "}"
    End Function
End Module
