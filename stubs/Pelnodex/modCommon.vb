' Stand-in for the maker's shared libraries (pelnodexModCommon and the rest), which can't be had here.
' This file: pelnodexModCommon.modCommon, the module with the shared connection, the site
' settings and the database, text, date and form helpers the look-up dialogs call.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient
Imports pelnodexVarSetup.clsVarSetup

Namespace pelnodexModCommon

    Partial Public Module modCommon

        ''' <summary>The host's shared connection.</summary>
        Public myCon As MySqlConnection
        ''' <summary>Site settings (database names, setup switches), set by the host.</summary>
        Public WSREC As SuRec
        ''' <summary>Per-branch settings, indexed by the branch number (Val(saup)).</summary>
        Public WKSREC(99) As KwaSuRec
        ''' <summary>The application folder the host passes on.</summary>
        Public APPPATH As String = ""
        ''' <summary>The clinic's name, read by ComNameSeek.</summary>
        Public ComName As String = ""

        Private _lastReader As MySqlDataReader
        Private _lastReaderCon As MySqlConnection

#Region "Settings and connections"

        ''' <summary>An environment setting, or def when it is not set.</summary>
        Public Function EnvSetting(name As String, def As String) As String
            Dim v = Environment.GetEnvironmentVariable(name)
            Return If(String.IsNullOrEmpty(v), def, v)
        End Function

        ''' <summary>Connection string for this machine's MariaDB (TORNENOR_DB_*), or for another host.</summary>
        Public Function ConnectionString(Optional database As String = "", Optional host As String = "") As String
            Dim b As New MySqlConnectionStringBuilder With {
                .Server = If(host = "", EnvSetting("TORNENOR_DB_HOST", "localhost"), host),
                .Port = CUInt(Val(EnvSetting("TORNENOR_DB_PORT", "3306"))),
                .UserID = EnvSetting("TORNENOR_DB_USER", "clinic"),
                .Password = EnvSetting("TORNENOR_DB_PASSWORD", "clinic"),
                .CharacterSet = "utf8mb4",
                .AllowUserVariables = True,
                .ConvertZeroDateTime = True
            }
            If database <> "" Then b.Database = database
            Return b.ConnectionString
        End Function

        ''' <summary>Opens con when closed (creating myCon from the settings when there is none) and switches it to db.</summary>
        Private Function Ready(con As MySqlConnection, db As String) As MySqlConnection
            If con Is Nothing Then
                If myCon Is Nothing Then myCon = New MySqlConnection(ConnectionString())
                con = myCon
            End If
            ' A reader the caller left open on this connection would block the next command.
            If _lastReader IsNot Nothing AndAlso _lastReaderCon Is con Then
                If Not _lastReader.IsClosed Then _lastReader.Close()
                _lastReader = Nothing
            End If
            If con.State <> ConnectionState.Open Then
                If con.State <> ConnectionState.Closed Then con.Close()
                If con.ConnectionString = "" Then
                    con.ConnectionString = ConnectionString()
                ElseIf con.ConnectionString.IndexOf("commandinterceptors", StringComparison.OrdinalIgnoreCase) < 0 Then
                    ' MariaDB 10.10+ lists collations without an id, which MySql.Data 6.9 cannot read.
                    Dim b As New MySqlConnectionStringBuilder(con.ConnectionString)
                            con.ConnectionString = b.ConnectionString
                End If
                con.Open()
            End If
            If Not String.IsNullOrEmpty(db) AndAlso Not String.Equals(con.Database, db, StringComparison.OrdinalIgnoreCase) Then
                con.ChangeDatabase(db)
            End If
            Return con
        End Function

        ''' <summary>Runs a SELECT on database dbName and returns the rows.</summary>
        Public Function My_SELECT(con As MySqlConnection, sql As String, dbName As String) As DataTable
            con = Ready(con, dbName)
            Dim dt As New DataTable
            Using da As New MySqlDataAdapter(sql, con)
                da.Fill(dt)
            End Using
            Return dt
        End Function

        ''' <summary>Opens a reader on database dbName; the caller closes it.</summary>
        Public Function MyReader(con As MySqlConnection, sql As String, dbName As String) As MySqlDataReader
            con = Ready(con, dbName)
            Using cmd As New MySqlCommand(sql, con)
                _lastReader = cmd.ExecuteReader()
                _lastReaderCon = con
            End Using
            Return _lastReader
        End Function

        ''' <summary>Opens a reader for sql with parameters (name, value, name, value ...) on database db.</summary>
        Friend Function ParamReader(sql As String, db As String, ParamArray args() As Object) As MySqlDataReader
            Dim con = Ready(myCon, db)
            Using cmd As New MySqlCommand(sql, con)
                For i = 0 To args.Length - 2 Step 2
                    cmd.Parameters.AddWithValue(CStr(args(i)), If(args(i + 1), ""))
                Next
                _lastReader = cmd.ExecuteReader()
                _lastReaderCon = con
            End Using
            Return _lastReader
        End Function

        ''' <summary>Runs a statement on database dbName and returns the rows affected.</summary>
        Public Function My_EXECUTE(con As MySqlConnection, sql As String, dbName As String) As Integer
            con = Ready(con, dbName)
            Using cmd As New MySqlCommand(sql, con)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>Connects con to the vendor's central server (TORNENOR_CENTRAL_HOST); the callers then work in its database "manual".</summary>
        ''' <summary>Opens the column find pop-up over one sheet of spr.</summary>
        Public Function SprSearchShow(spr As FarPoint.Win.Spread.FpSpread, sheet As Integer, col As Integer, mode As FrmSpreadSearch.SelectInfo) As FrmSpreadSearch
            If spr Is Nothing OrElse sheet < 0 OrElse sheet >= spr.Sheets.Count Then Return Nothing
            Return FrmSpreadSearch.ShowFor(spr.Sheets(sheet), col, mode)
        End Function

        Public Sub ServerConnectMariaDB(ByRef con As MySqlConnection)
            If con Is Nothing Then con = New MySqlConnection()
            If con.State = ConnectionState.Open Then Exit Sub
            con.ConnectionString = ConnectionString("", EnvSetting("TORNENOR_CENTRAL_HOST", "localhost"))
            con.Open()
        End Sub

        ''' <summary>Does table exist in database db (asked of the server)?</summary>
        Public Function TableExists(db As String, table As String) As Boolean
            Dim con = Ready(myCon, "")
            Using cmd As New MySqlCommand("SELECT COUNT(*) FROM information_schema.TABLES WHERE TABLE_SCHEMA = @db AND TABLE_NAME = @tb", con)
                cmd.Parameters.AddWithValue("@db", db)
                cmd.Parameters.AddWithValue("@tb", table)
                Return Convert.ToInt32(cmd.ExecuteScalar()) > 0
            End Using
        End Function

        ''' <summary>Does the table exist; when it does not and create is set, create it.</summary>
        Public Function TableExist(con As MySqlConnection, baseName As String, db As String, table As String, Optional create As Boolean = False) As Boolean
            If TableExists(db, table) Then Return True
            If Not create Then Return False
            TableCreate(con, baseName, db, table)
            Return TableExists(db, table)
        End Function

        ''' <summary>
        ''' Creates a missing table from its CREATE statement in db/schema.sql. baseName, when given,
        ''' names the statement used as the template (for dated tables such as JR202401); "jinryo" names
        ''' the visit tables, JR and CJR months alike, made as jr000000.
        ''' </summary>
        Public Sub TableCreate(con As MySqlConnection, baseName As String, db As String, table As String)
            If TableExists(db, table) Then Exit Sub
            Dim template = Trim(baseName)
            If LCase(template) = "jinryo" Then template = "jr000000"
            If template = "" Then template = table
            Dim stmt = SchemaStatement(template)
            ' A dated table (JR202401) takes the month template of its family (jr000000).
            If stmt = "" Then template = Regex.Replace(table, "\d{6}$", "000000") : stmt = SchemaStatement(template)
            If stmt = "" Then
                Trace.WriteLine($"TableCreate: no CREATE TABLE for '{template}' in schema.sql")
                Exit Sub
            End If
            ' The statement's own table name (with any database prefix) becomes db.table.
            Dim head = Regex.Match(stmt, "^CREATE\s+TABLE\s+(IF\s+NOT\s+EXISTS\s+)?((`?\w+`?)\.)?`?\w+`?", RegexOptions.IgnoreCase)
            stmt = $"CREATE TABLE IF NOT EXISTS `{db.Replace("`", "")}`.`{table.Replace("`", "")}`" & stmt.Substring(head.Length)
            con = Ready(con, "")
            Using cmd As New MySqlCommand($"CREATE DATABASE IF NOT EXISTS `{db.Replace("`", "")}`", con)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New MySqlCommand(stmt, con)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>Path of db/schema.sql: TORNENOR_SCHEMA, or found from the app base folder upward.</summary>
        Private Function SchemaPath() As String
            Dim p = EnvSetting("TORNENOR_SCHEMA", "")
            If p <> "" Then Return p
            Dim dir As DirectoryInfo = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
            While dir IsNot Nothing
                For Each c In {Path.Combine(dir.FullName, "db", "schema.sql"), Path.Combine(dir.FullName, "schema.sql")}
                    If File.Exists(c) Then Return c
                Next
                dir = dir.Parent
            End While
            Return ""
        End Function

        ''' <summary>The CREATE TABLE statement of the named table in schema.sql, without the final ';'.</summary>
        Private Function SchemaStatement(table As String) As String
            Dim p = SchemaPath()
            If p = "" Then Return ""
            Dim all = File.ReadAllText(p)
            Dim m = Regex.Match(all, "CREATE\s+TABLE\s+(IF\s+NOT\s+EXISTS\s+)?((`?\w+`?)\.)?`?" & Regex.Escape(table) & "`?\s*\(", RegexOptions.IgnoreCase)
            If Not m.Success Then Return ""
            ' Up to the ';' outside quotes and brackets.
            Dim depth = 0, quote As Char = ControlChars.NullChar
            For i = m.Index To all.Length - 1
                Dim c = all(i)
                If quote <> ControlChars.NullChar Then
                    If c = quote Then quote = ControlChars.NullChar
                ElseIf c = "'"c OrElse c = """"c OrElse c = "`"c Then
                    quote = c
                ElseIf c = "("c Then
                    depth += 1
                ElseIf c = ")"c Then
                    depth -= 1
                ElseIf c = ";"c AndAlso depth = 0 Then
                    Return all.Substring(m.Index, i - m.Index)
                End If
            Next
            Return all.Substring(m.Index)
        End Function

        ''' <summary>A value of the clinic's client setup: [section] then key=value in an INI file.</summary>
        Public Function clientSetupRead(section As String, key As String) As String
            Dim p = EnvSetting("TORNENOR_CLIENT_SETUP", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "clientsetup.ini"))
            If Not File.Exists(p) Then Return ""
            Dim inSection = False
            For Each raw In File.ReadAllLines(p, Encoding.UTF8)
                Dim line = raw.Trim()
                If line = "" OrElse line.StartsWith(";") OrElse line.StartsWith("#") Then Continue For
                If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                    inSection = String.Equals(line.Substring(1, line.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase)
                ElseIf inSection Then
                    Dim eq = line.IndexOf("="c)
                    If eq > 0 AndAlso String.Equals(line.Substring(0, eq).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                        Return line.Substring(eq + 1).Trim()
                    End If
                End If
            Next
            Return ""
        End Function

        ''' <summary>Reads the clinic's name from the client setup ([0002] ComName).</summary>
        Public Sub ComNameSeek()
            ComName = clientSetupRead("0002", "ComName")
        End Sub

        ''' <summary>Appends an error line to &lt;app&gt;.log in APPPATH (or the app folder).</summary>
        Public Sub ErrLog(app As String, proc As String, message As String, Optional show As Boolean = False)
            Dim line = $"{Now:yyyy-MM-dd HH:mm:ss} [{proc}] {message}"
            Trace.WriteLine(line)
            Try
                Dim dir = If(Trim(APPPATH) <> "", APPPATH, AppDomain.CurrentDomain.BaseDirectory)
                File.AppendAllText(Path.Combine(dir, app & ".log"), line & Environment.NewLine)
            Catch ex As Exception
                Trace.WriteLine("ErrLog: " & ex.Message)
            End Try
        End Sub

#End Region

#Region "Messages and forms"

        ''' <summary>Shows a message box and returns the user's answer. icon: 1 information, 2 question, 3 warning, 4 error, or a MessageBoxIcon value.</summary>
        Public Function Msg(text As String, Optional buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional icon As Integer = 1, Optional caption As String = "") As DialogResult
            Dim ic As MessageBoxIcon
            Select Case icon
                Case 1 : ic = MessageBoxIcon.Information
                Case 2 : ic = MessageBoxIcon.Question
                Case 3 : ic = MessageBoxIcon.Warning
                Case 4 : ic = MessageBoxIcon.Error
                Case 16, 32, 48, 64 : ic = CType(icon, MessageBoxIcon)
                Case Else : ic = MessageBoxIcon.None
            End Select
            Return MessageBox.Show(text, If(caption = "", Application.ProductName, caption), buttons, ic)
        End Function

        ''' <summary>Is a form of that name open?</summary>
        Public Function FormActing(formName As String) As Boolean
            For Each f As Form In Application.OpenForms
                If String.Equals(f.Name, formName, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            Return False
        End Function

        ''' <summary>The text of each box is selected when it gets the focus.</summary>
        Public Sub TxtSelectALL(ParamArray ctls() As Control)
            For Each c In ctls
                If c Is Nothing Then Continue For
                AddHandler c.Enter, AddressOf SelectAllText
                AddHandler c.MouseUp, AddressOf SelectAllOnFirstClick
            Next
        End Sub

        Private _selectPending As Control

        Private Sub SelectAllText(sender As Object, e As EventArgs)
            Dim c = CType(sender, Control)
            _selectPending = c
            c.BeginInvoke(New Action(Sub() SelectAllOf(c)))
        End Sub

        Private Sub SelectAllOnFirstClick(sender As Object, e As MouseEventArgs)
            If sender Is _selectPending Then SelectAllOf(CType(sender, Control))
            _selectPending = Nothing
        End Sub

        Private Sub SelectAllOf(c As Control)
            Dim tb = TryCast(c, TextBoxBase)
            If tb Is Nothing Then tb = c.Controls.OfType(Of TextBoxBase)().FirstOrDefault()
            If tb IsNot Nothing Then
                tb.SelectAll()
            Else
                Dim cb = TryCast(c, ComboBox)
                If cb IsNot Nothing AndAlso cb.DropDownStyle <> ComboBoxStyle.DropDownList Then cb.SelectAll()
            End If
        End Sub

        ''' <summary>Lets only digits and control keys through.</summary>
        Public Sub CheckNum(e As KeyPressEventArgs)
            If Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = True
        End Sub

        ''' <summary>Colours the focused text or combo box of the form.</summary>
        Public Sub FocusHighLight(frm As Control)
            For Each c As Control In frm.Controls
                If TypeOf c Is TextBoxBase OrElse TypeOf c Is ComboBox Then
                    AddHandler c.Enter, AddressOf HighLightOn
                    AddHandler c.Leave, AddressOf HighLightOff
                End If
                If c.HasChildren Then FocusHighLight(c)
            Next
        End Sub

        Private ReadOnly _normalBack As New Dictionary(Of Control, Color)

        Private Sub HighLightOn(sender As Object, e As EventArgs)
            Dim c = CType(sender, Control)
            _normalBack(c) = c.BackColor
            c.BackColor = Color.LightYellow
        End Sub

        Private Sub HighLightOff(sender As Object, e As EventArgs)
            Dim c = CType(sender, Control)
            Dim back As Color
            If _normalBack.TryGetValue(c, back) Then
                c.BackColor = back
                _normalBack.Remove(c)
            End If
        End Sub

        ''' <summary>Auto-completes the combo box from its items and selects the item starting with text (by default the code, the first word, of the box's own text).</summary>
        Public Sub GubunAuto(cmb As ComboBox, text As String)
            cmb.AutoCompleteMode = AutoCompleteMode.SuggestAppend
            cmb.AutoCompleteSource = AutoCompleteSource.ListItems
            If text = "" Then text = Split(Trim(cmb.Text) & " ", " ")(0)
            If text = "" Then Exit Sub
            For i = 0 To cmb.Items.Count - 1
                If cmb.GetItemText(cmb.Items(i)).StartsWith(text, StringComparison.CurrentCultureIgnoreCase) Then
                    cmb.SelectedIndex = i
                    Exit Sub
                End If
            Next
        End Sub

        ''' <summary>Widens the drop-down list to its longest item.</summary>
        Public Sub ComboDropDownWidth(sender As Object)
            Dim cmb = TryCast(sender, ComboBox)
            If cmb Is Nothing Then Exit Sub
            Dim width = cmb.Width
            For Each item In cmb.Items
                Dim w = TextRenderer.MeasureText(cmb.GetItemText(item), cmb.Font).Width + SystemInformation.VerticalScrollBarWidth
                If w > width Then width = w
            Next
            cmb.DropDownWidth = width
        End Sub

        Public Function Clamp(value As Integer, min As Integer, max As Integer) As Integer
            Return Math.Max(min, Math.Min(max, value))
        End Function

        Public Function Hex_To_Bytes(hex As String) As Byte()
            hex = If(hex, "").Trim()
            Dim bytes(hex.Length \ 2 - 1) As Byte
            For i = 0 To bytes.Length - 1
                bytes(i) = Convert.ToByte(hex.Substring(i * 2, 2), 16)
            Next
            Return bytes
        End Function

        Public Function ImgLoad(bytes As Byte()) As Image
            Using ms As New MemoryStream(bytes)
                Using img = Image.FromStream(ms)
                    Return New Bitmap(img)
                End Using
            End Using
        End Function

#End Region

#Region "Text and dates"

        ''' <summary>Escapes text for a SQL string literal (Nothing gives "").</summary>
        Public Function SqlStr(value As String, Optional mode As Integer = 0) As String
            Return MySqlHelper.EscapeString(If(value, ""))
        End Function

        ''' <summary>Digits only.</summary>
        Public Function GetOnlyNumber(value As String) As String
            Return New String(If(value, "").Where(Function(c) c >= "0"c AndAlso c <= "9"c).ToArray())
        End Function

        ''' <summary>Puts the characters of value into the '0'/'#' places of mask: "20241231","0000-00-00" gives "2024-12-31".</summary>
        Public Function sFormat(value As String, mask As String) As String
            value = Trim(value & "")
            If value = "" Then Return ""
            Dim sb As New StringBuilder
            Dim k = 0
            For Each m In mask
                If m = "0"c OrElse m = "#"c Then
                    If k >= value.Length Then Exit For
                    sb.Append(value(k))
                    k += 1
                ElseIf k < value.Length Then
                    sb.Append(m)
                End If
            Next
            Return sb.ToString()
        End Function

        ''' <summary>Parses yyyyMMdd (or yyyy-MM-dd); otherwise returns def.</summary>
        Public Function getDate(ymd As String, def As Date) As Date
            Dim d As Date
            Dim digits = GetOnlyNumber(ymd)
            If digits.Length = 8 AndAlso Date.TryParseExact(digits, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d
            Return def
        End Function

        ''' <summary>Age in full years on baseYmd of someone born on birthYmd (both yyyyMMdd); 0 when unknown.</summary>
        Public Function AgeCalculate2(baseYmd As String, birthYmd As String) As Integer
            Dim b = getDate(birthYmd, Date.MinValue)
            Dim t = getDate(baseYmd, Date.MinValue)
            If b = Date.MinValue OrElse t = Date.MinValue OrElse t < b Then Return 0
            Dim age = t.Year - b.Year
            If t.Month < b.Month OrElse (t.Month = b.Month AndAlso t.Day < b.Day) Then age -= 1
            Return age
        End Function

        ''' <summary>The age as text (the number first).</summary>
        Public Function AgeCalculate(baseYmd As String, birthYmd As String) As String
            Return CStr(AgeCalculate2(baseYmd, birthYmd))
        End Function

        ''' <summary>The age as text from a resident number (yyMMdd, then the century digit).</summary>
        Public Function NaiGaesan(ymd As String, jumin As String) As String
            Dim j = GetOnlyNumber(jumin)
            If j.Length < 7 Then Return "0"
            Dim century As String
            Select Case j(6)
                Case "1"c, "2"c, "5"c, "6"c : century = "19"
                Case "3"c, "4"c, "7"c, "8"c : century = "20"
                Case Else : century = "18"
            End Select
            Return AgeCalculate(ymd, century & j.Substring(0, 6))
        End Function

        ''' <summary>Display name of a code of the given kind ("유형": insurance type); the code itself when unknown.</summary>
        Public Function CodeMyungSeek(kind As String, code As String, Optional b1 As Boolean = False, Optional s As String = "", Optional b2 As Boolean = False) As String
            code = Trim(code & "")
            If kind = "유형" Then
                Select Case code
                    Case "04" : Return "보험"
                    Case "05" : Return "의료급여"
                    Case "06" : Return "일반"
                    Case "07" : Return "자보"
                    Case "08" : Return "산재"
                    Case "09" : Return "보험100%"
                End Select
            End If
            Return code
        End Function

#End Region

#Region "Resident numbers (stored as HEX(AES_ENCRYPT(value, key)))"

        Private Function JuminKey() As String
            Return EnvSetting("TORNENOR_JUMIN_KEY", "clinic-jumin-key")
        End Function

        ''' <summary>SQL expression of the stored (encrypted) form of plain, to compare with a jumin column.</summary>
        Public Function Encryptsql(plain As String) As String
            Return $"HEX(AES_ENCRYPT('{MySqlHelper.EscapeString(If(plain, ""))}', '{MySqlHelper.EscapeString(JuminKey())}'))"
        End Function

        ''' <summary>SQL select item that decrypts column (a value that is not encrypted passes as it is).</summary>
        Public Function Decryptsql(column As String, Optional [alias] As String = "") As String
            Dim expr = $"IFNULL(CAST(AES_DECRYPT(UNHEX({column}), '{MySqlHelper.EscapeString(JuminKey())}') AS CHAR), {column})"
            Return If([alias] = "", expr, $"{expr} AS {[alias]}")
        End Function

        ''' <summary>Decrypts a stored value on the client (MariaDB AES-128-ECB); a value that is not encrypted comes back as it is.</summary>
        Public Function DecryptValue(value As String, Optional key As String = "") As String
            value = Trim(value & "")
            If value = "" OrElse value.Length Mod 32 <> 0 OrElse Not value.All(Function(c) Uri.IsHexDigit(c)) Then Return value
            If key = "" Then key = JuminKey()
            ' MariaDB folds the key into 16 bytes with XOR.
            Dim k(15) As Byte
            Dim kb = Encoding.UTF8.GetBytes(key)
            For i = 0 To kb.Length - 1
                k(i Mod 16) = k(i Mod 16) Xor kb(i)
            Next
            Try
                Using aes As Aes = Aes.Create()
                    aes.Mode = CipherMode.ECB
                    aes.Padding = PaddingMode.PKCS7
                    aes.Key = k
                    Using dec = aes.CreateDecryptor()
                        Dim data = Hex_To_Bytes(value)
                        Return Encoding.UTF8.GetString(dec.TransformFinalBlock(data, 0, data.Length))
                    End Using
                End Using
            Catch ex As CryptographicException
                Return value
            End Try
        End Function

#End Region

#Region "Look-ups shared by several dialogs"

        ''' <summary>
        ''' The diagnosis (sk / hsk) search valid on ymd. gubun 코드 (or none) seeks from the code in
        ''' hangMok (or code) onward; 명칭 matches the name (English with engSang); 과목 the department.
        ''' </summary>
        Public Function SkSql(table As String, gubun As String, code As String, hangMok As String, ymd As String, engSang As Boolean) As String
            Dim t = If(Trim(table) = "", "sk", Trim(table)).Replace("`", "")
            Dim d = MySqlHelper.EscapeString(If(Trim(ymd) = "", Format(Now, "yyyyMMdd"), Trim(ymd)))
            Dim sql As New StringBuilder
            sql.Append("SELECT IFNULL(sk_code,'') sk_code, IFNULL(sk_kormyung,'') sk_kormyung, IFNULL(sk_kwamok,'') sk_kwamok, ")
            sql.Append("IFNULL(sk_chcode,'') sk_chcode, IFNULL(sk_engmyung,'') sk_engmyung ")
            sql.Append($"FROM `{t}` WHERE sk_ymd <= '{d}' AND (IFNULL(sk_etc1,'') = '' OR sk_etc1 >= '{d}') ")
            Dim key = Trim(If(Trim(hangMok & "") <> "", hangMok, code) & "")
            Select Case gubun
                Case "명칭"
                    If key <> "" Then sql.Append($"AND {If(engSang, "sk_engmyung", "sk_kormyung")} LIKE '%{MySqlHelper.EscapeString(key)}%' ")
                Case "과목"
                    If key <> "" Then sql.Append($"AND sk_kwamok = '{MySqlHelper.EscapeString(key)}' ")
                Case Else
                    ' A dotted key is a code shown in the list (paging): continue after it.
                    If key <> "" Then sql.Append($"AND sk_code {If(key.Contains("."), ">", ">=")} '{MySqlHelper.EscapeString(key.Replace(".", ""))}' ")
            End Select
            sql.Append("ORDER BY sk_code, sk_ymd DESC")
            Return sql.ToString()
        End Function

        ''' <summary>The patient's name (wj_suname) for a chart number.</summary>
        Public Function wjSunameSeek(chart As String) As String
            Dim con = Ready(myCon, WSREC.DBDir)
            Using cmd As New MySqlCommand("SELECT wj_suname FROM wj WHERE wj_chart = @chart LIMIT 1", con)
                cmd.Parameters.AddWithValue("@chart", If(chart, ""))
                Return Trim(cmd.ExecuteScalar() & "")
            End Using
        End Function

        ''' <summary>The patient's classification tags (comma-separated wj_etc13).</summary>
        Public Function GetList_WjBunryu(chart As String) As List(Of String)
            Dim con = Ready(myCon, WSREC.DBDir)
            Using cmd As New MySqlCommand("SELECT wj_etc13 FROM wj WHERE wj_chart = @chart LIMIT 1", con)
                cmd.Parameters.AddWithValue("@chart", If(chart, ""))
                Dim tags As String = cmd.ExecuteScalar() & ""
                Return tags.Split(","c).Select(Function(x) x.Trim()).Where(Function(x) x <> "").ToList()
            End Using
        End Function

        ''' <summary>Does the branch keep its records apart by visit (진찰) number (WKSREC(saup).kJinchal = "Y")?</summary>
        Public Function UseJinchal(saup As String) As Boolean
            Dim i = CInt(Val(saup))
            If i < 0 OrElse i > WKSREC.Length - 1 Then Return False
            Return UCase(Trim(WKSREC(i).kJinchal & "")) = "Y"
        End Function

#End Region

    End Module


End Namespace
