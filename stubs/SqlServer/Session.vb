' SQL Server stand-in: one client connection. Answers prelogin and login, runs SQL batches,
' RPCs (sp_executesql and named procedures) and transaction requests on its own PostgreSQL
' session, and sends the results back as TDS tokens.
Imports System.Globalization

' An error to send to the client as an ERROR token.
Public Class TdsError
    Inherits Exception
    Public ReadOnly Number As Integer
    Public Sub New(num As Integer, msg As String)
        MyBase.New(msg)
        Number = num
    End Sub
End Class

Public Class Session
    Private Class Result
        Public Names As New List(Of String), Types As New List(Of TdsType), Rows As New List(Of Object())
        Public HasRows As Boolean, Affected As Integer
    End Class
    Private Class RpcParam
        Public Name As String, Output As Boolean, Type As TdsType, Value As Object
    End Class

    Private ReadOnly client As TcpClient, tds As TdsStream
    Private conn As NpgsqlConnection
    Private w As New TokenWriter
    Private marsAsked As Boolean, inTran As Boolean, tranId As Long, tranSeq As Long, noCount As Boolean, inRpc As Boolean
    Private spell As New Dictionary(Of String, String)
    Private vars As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private varTypes As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private tableVars As New List(Of String)
    Private ReadOnly procs As New Dictionary(Of String, (Boolean, String, Boolean))
    Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Public Sub New(c As TcpClient)
        client = c : tds = New TdsStream(c.GetStream())
    End Sub

    Public Sub Run()
        Try
            Do
                Dim type As Byte, status As Byte
                Dim msg = tds.ReadMessage(type, status)
                If msg Is Nothing Then Exit Do
                w = New TokenWriter
                If (status And &H8) <> 0 AndAlso conn IsNot Nothing Then
                    If inTran Then Raw("ROLLBACK") : inTran = False
                    noCount = False
                    w.EnvChangeBin(18, Array.Empty(Of Byte)(), Array.Empty(Of Byte)())
                End If
                Select Case type
                    Case &H12 : Prelogin(msg) : Continue Do
                    Case &H10 : If Not Login(msg) Then Exit Do
                        Continue Do
                    Case 1 : Batch(msg)
                    Case 3 : Rpc(msg)
                    Case 14 : TranMgr(msg)
                    Case 6 : w.Done(&HFD, &H20, 0, 0)
                    Case Else : w.Error(50000, "Unsupported TDS request type " & type)
                End Select
                tds.Send(4, w.Finish())
            Loop
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is SocketException OrElse TypeOf ex Is ObjectDisposedException
        Catch ex As Exception
            Console.WriteLine("session: " & ex.ToString())
        Finally
            If conn IsNot Nothing Then conn.Dispose()
            client.Close()
        End Try
    End Sub

    Private Sub Prelogin(m As Byte())
        ' MARS as the client asks (option 4)
        Dim mars As Byte = 0, i = 0
        While i + 4 < m.Length AndAlso m(i) <> &HFF
            If m(i) = 4 Then mars = m((CInt(m(i + 1)) << 8) Or m(i + 2))
            i += 5
        End While
        ' VERSION 15.0.2000, ENCRYPTION not supported, INSTOPT, THREADID, MARS
        Dim opts = New Byte()() {New Byte() {15, 0, 7, 208, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0, 0, 0, 0}, New Byte() {mars}}
        Dim hdr As New MemoryStream, body As New MemoryStream, off = opts.Length * 5 + 1
        For k = 0 To opts.Length - 1
            hdr.WriteByte(CByte(k)) : hdr.WriteByte(CByte(off >> 8)) : hdr.WriteByte(CByte(off And &HFF))
            hdr.WriteByte(0) : hdr.WriteByte(CByte(opts(k).Length))
            body.Write(opts(k), 0, opts(k).Length) : off += opts(k).Length
        Next
        hdr.WriteByte(&HFF) : body.WriteTo(hdr)
        tds.Send(4, hdr.ToArray())
        marsAsked = mars = 1
    End Sub

    Private Function Login(m As Byte()) As Boolean
        Dim r As New TdsReader(m)
        Dim str = Function(at As Integer) As String
                      r.P = at : Dim ib = r.U16(), cch = r.U16()
                      r.P = ib : Return r.Uni(cch)
                  End Function
        Dim pkt = BitConverter.ToInt32(m, 8)
        Dim user = str(40)
        r.P = 44 : Dim ibp = r.U16(), cbp = r.U16()
        Dim pw = New Byte(cbp * 2 - 1) {}
        For k = 0 To pw.Length - 1
            Dim b = m(ibp + k) Xor &HA5
            pw(k) = CByte(((b << 4) Or (b >> 4)) And &HFF)
        Next
        Dim db = str(68)
        If db = "" Then db = Program.Database
        ' Only the one configured user name and password are accepted, and every accepted session
        ' then connects to PostgreSQL as postgres, while SQL Server checks each login against its
        ' own logins and their permissions.
        If user <> Program.User OrElse Encoding.Unicode.GetString(pw) <> Program.Password Then
            w.Error(18456, "Login failed for user '" & user & "'.") : w.Done(&HFD, 2, 0, 0)
            tds.Send(4, w.Finish()) : Return False
        End If
        Try
            Dim cs As New NpgsqlConnectionStringBuilder With {.Host = Program.PgHost, .Port = Program.PgPort,
                .Database = LowerAscii(db), .Username = "postgres", .Pooling = False, .SearchPath = "dbo,public",
                .CommandTimeout = 0, .Timeout = 15}
            conn = New NpgsqlConnection(cs.ConnectionString)
            conn.Open()
        Catch ex As Exception
            w.Error(4060, "Cannot open database """ & db & """ requested by the login. The login failed. " & ex.Message)
            w.Done(&HFD, 2, 0, 0) : tds.Send(4, w.Finish()) : Return False
        End Try
        If Program.Trace Then Console.WriteLine("login: TDS 0x" & BitConverter.ToUInt32(m, 4).ToString("X8") & ", packet " & pkt & ", flags3 0x" & m(27).ToString("X2") & ", db " & db)
        tds.PacketSize = If(pkt >= 512 AndAlso pkt <= 32767, pkt, 4096)
        w.EnvChange(1, db, "master")
        w.CollationChange()
        w.EnvChange(2, "us_english", "")
        w.LoginAck()
        w.EnvChange(4, tds.PacketSize.ToString(), "4096")
        If (m(27) And &H10) <> 0 Then w.U8(&HAE) : w.U8(&HFF)
        w.Done(&HFD, 0, 0, 0)
        tds.Send(4, w.Finish())
        tds.Mars = marsAsked ' SqlClient starts SMP framing once the login is done
        Return True
    End Function

    ' ---- requests ----

    Private Sub Batch(m As Byte())
        Dim r As New TdsReader(m) : r.AllHeaders()
        Dim sql = Encoding.Unicode.GetString(m, r.P, m.Length - r.P)
        inRpc = False
        spell = New Dictionary(Of String, String) : Spellings(sql, spell)
        RunBatch(sql, New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase))
    End Sub

    Private Sub Rpc(m As Byte())
        Dim r As New TdsReader(m) : r.AllHeaders()
        inRpc = True
        While Not r.AtEnd
            Dim nl = r.U16(), name As String
            If nl = &HFFFF Then
                Dim id = r.U16()
                name = If(id = 10, "sp_executesql", "sp_procid_" & id)
            Else
                name = r.Uni(nl)
            End If
            r.U16()
            Dim ps As New List(Of RpcParam)
            Dim bad As String = Nothing
            Try
                While Not r.AtEnd AndAlso r.D(r.P) < &H80
                    Dim p As New RpcParam With {.Name = r.BVarChar()}
                    p.Output = (r.U8() And 1) <> 0
                    p.Type = r.TypeInfo()
                    p.Value = r.Value(p.Type)
                    ps.Add(p)
                End While
            Catch ex As NotSupportedException
                bad = ex.Message : r.P = r.D.Length
                If Program.Trace Then Console.WriteLine("rpc bytes: " & Convert.ToHexString(m))
            End Try
            If Not r.AtEnd Then r.U8()
            If bad IsNot Nothing Then
                w.Error(50000, bad) : w.Done(&HFE, 2, 0, 0)
            Else
                RunRpc(name, ps)
            End If
        End While
    End Sub

    Private Sub RunRpc(name As String, ps As List(Of RpcParam))
        If Program.Trace Then Console.WriteLine("rpc " & name & " " & String.Join(", ", ps.Select(Function(p) p.Name & "=" & Lit(p.Value))))
        Dim ok As Boolean
        Dim outs = ps.Where(Function(p) p.Output).ToList()
        If name.ToLowerInvariant() = "sp_executesql" Then
            Dim vals As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For k = 2 To ps.Count - 1
                vals(ps(k).Name) = Lit(ps(k).Value)
            Next
            Dim stmt = Convert.ToString(ps(0).Value)
            spell = New Dictionary(Of String, String) : Spellings(stmt, spell)
            ok = RunBatch(stmt, vals)
        Else
            spell = New Dictionary(Of String, String)
            ok = Guard(Sub()
                           Dim parts = Tokenize(name).Where(Function(k) k.Kind = TK.Word OrElse k.Kind = TK.Ident).Select(Function(k) k.Text).ToList()
                           Dim args = ps.Where(Function(p) Not p.Output).Select(Function(p) (If(p.Name = "", Nothing, p.Name.TrimStart("@"c)), Lit(p.Value))).ToList()
                           CallProc(parts, args, Nothing, outs)
                       End Sub)
        End If
        w.U8(&H79) : w.I32(0)
        For k = 0 To outs.Count - 1
            Dim t = outs(k).Type
            Dim rt As New TdsType With {.Tag = t.Tag, .Len = t.Len, .Scale = t.Scale, .Prec = 38}
            Select Case t.Tag
                Case &H30, &H34, &H38, &H7F : rt.Tag = &H26
                Case &H32 : rt.Tag = &H68
                Case &H3B, &H3E : rt.Tag = &H6D : rt.Len = 8
                Case &H3D, &H3A : rt.Tag = &H6F : rt.Len = 8
                Case &H26, &H68, &H6D, &H6E, &H6F, &H6A, &H6C, &HE7, &HA5, &H24
                Case Else : rt.Tag = &HE7 : rt.Len = &HFFFF
            End Select
            Dim v = outs(k).Value
            Try
                If Not (v Is Nothing OrElse TypeOf v Is DBNull) Then
                    Select Case rt.Tag
                        Case &H26 : v = Convert.ToInt64(v, Inv)
                        Case &H6A, &H6C, &H6E : v = Convert.ToDecimal(v, Inv)
                        Case &H6D : v = Convert.ToDouble(v, Inv)
                        Case &H68 : v = Convert.ToBoolean(Convert.ToInt32(v, Inv))
                        Case &H6F : v = Convert.ToDateTime(v, Inv)
                    End Select
                End If
            Catch ex As Exception
                v = DBNull.Value
            End Try
            w.U8(&HAC) : w.U16(ps.IndexOf(outs(k))) : w.BVarChar(outs(k).Name) : w.U8(1) : w.I32(0) : w.U16(&H9)
            w.TypeInfo(rt) : w.Value(rt, v)
        Next
        w.Done(&HFE, If(ok, 0, 2), 0, 0)
    End Sub

    Private Sub TranMgr(m As Byte())
        Dim r As New TdsReader(m) : r.AllHeaders()
        Dim req = r.U16()
        Guard(Sub()
                  Select Case req
                      Case 5
                          Dim iso = If(r.AtEnd, 0, r.U8())
                          BeginTran(iso)
                      Case 7, 8
                          Dim nm = If(r.AtEnd, "", r.BVarChar())
                          If req = 8 AndAlso nm <> "" Then
                              Raw("ROLLBACK TO SAVEPOINT " & QuoteName(nm))
                          Else
                              Raw(If(req = 7, "COMMIT", "ROLLBACK"))
                              w.EnvChangeBin(If(req = 7, 10, 9), Array.Empty(Of Byte)(), BitConverter.GetBytes(tranId))
                              inTran = False : tranId = 0
                              If Not r.AtEnd AndAlso r.U8() = 1 Then BeginTran(If(r.AtEnd, 0, r.U8()))
                          End If
                      Case 9
                          Raw("SAVEPOINT " & QuoteName(r.BVarChar()))
                      Case Else
                          Throw New TdsError(50000, "Unsupported transaction request " & req)
                  End Select
              End Sub)
        w.Done(&HFD, 0, 0, 0)
    End Sub

    Private Sub BeginTran(iso As Integer)
        Dim levels = {"", " ISOLATION LEVEL READ UNCOMMITTED", " ISOLATION LEVEL READ COMMITTED", " ISOLATION LEVEL REPEATABLE READ", " ISOLATION LEVEL SERIALIZABLE", " ISOLATION LEVEL REPEATABLE READ"}
        Raw("BEGIN" & If(iso > 0 AndAlso iso < levels.Length, levels(iso), ""))
        inTran = True : tranSeq += 1 : tranId = tranSeq
        w.EnvChangeBin(8, BitConverter.GetBytes(tranId), Array.Empty(Of Byte)())
    End Sub

    ' Runs an action, turning any failure into an ERROR token; returns whether it succeeded.
    Private Function Guard(a As Action) As Boolean
        Try
            a()
            Return True
        Catch ex As TdsError
            w.Error(ex.Number, ex.Message)
        Catch ex As Exception When Not (TypeOf ex Is IOException)
            Console.WriteLine("error: " & ex.ToString())
            w.Error(50000, ex.Message)
        End Try
        w.Done(If(inRpc, &HFF, &HFD), 2, 0, 0)
        Return False
    End Function

    ' ---- batches ----

    Private Function RunBatch(sql As String, params As Dictionary(Of String, String)) As Boolean
        If Program.Trace Then Console.WriteLine("batch: " & sql)
        vars = params : varTypes.Clear() : tableVars.Clear()
        Try
            Return Guard(Sub()
                             Dim st = Split(Tokenize(sql))
                             ExecList(st, 0, st.Count)
                         End Sub)
        Finally
            For Each tv In tableVars
                Try
                    Raw("DROP TABLE IF EXISTS " & tv)
                Catch ex As Exception
                End Try
            Next
        End Try
    End Function

    Private Sub ExecList(st As List(Of List(Of Tok)), a As Integer, b As Integer)
        Dim i = a
        While i < b
            Dim s = st(i)
            If s(0).IsW("IF") Then
                Dim thenEnd = BlockEnd(st, i + 1), elseEnd = thenEnd
                Dim hasElse = thenEnd < b AndAlso st(thenEnd)(0).IsW("ELSE")
                If hasElse Then elseEnd = BlockEnd(st, thenEnd + 1)
                ' Only IF/ELSE and single-line BEGIN…END are treated as control flow, with the
                ' condition evaluated by PostgreSQL. WHILE, TRY…CATCH and other T-SQL flow
                ' statements go through ExecStmt to PostgreSQL as ordinary statements, unlike SQL
                ' Server, which executes them as flow.
                Dim v = Pg("SELECT CASE WHEN " & ToPg(s.Skip(1).ToList(), AddressOf VarSql) & " THEN 1 ELSE 0 END")
                If Convert.ToInt32(v.Rows(0)(0)) = 1 Then
                    ExecList(st, i + 1, thenEnd)
                ElseIf hasElse Then
                    ExecList(st, thenEnd + 1, elseEnd)
                End If
                i = elseEnd
            ElseIf s.Count = 1 AndAlso s(0).IsW("BEGIN") Then
                Dim e = BlockEnd(st, i)
                ExecList(st, i + 1, e - 1) : i = e
            ElseIf s.Count = 1 AndAlso s(0).IsW("END", "ELSE") Then
                i += 1
            Else
                ExecStmt(s) : i += 1
            End If
        End While
    End Sub

    ' The index after the statement (or BEGIN … END block, or IF … ELSE …) at j.
    Private Function BlockEnd(st As List(Of List(Of Tok)), j As Integer) As Integer
        If j >= st.Count Then Return j
        If st(j).Count = 1 AndAlso st(j)(0).IsW("BEGIN") Then
            Dim d = 0
            For k = j To st.Count - 1
                If st(k).Count = 1 AndAlso st(k)(0).IsW("BEGIN") Then d += 1
                If st(k).Count = 1 AndAlso st(k)(0).IsW("END") Then
                    d -= 1
                    If d = 0 Then Return k + 1
                End If
            Next
            Return st.Count
        End If
        If st(j)(0).IsW("IF") Then
            Dim e = BlockEnd(st, j + 1)
            If e < st.Count AndAlso st(e)(0).IsW("ELSE") Then Return BlockEnd(st, e + 1)
            Return e
        End If
        Return j + 1
    End Function

    Private Sub ExecStmt(s As List(Of Tok))
        Select Case s(0).Text.ToUpperInvariant()
            Case "SET"
                If s.Count > 2 AndAlso s(1).Kind = TK.Var AndAlso s(2).IsOp("=") Then
                    Assign(s(1).Text, s.Skip(3).ToList())
                ElseIf s.Count > 2 AndAlso s(1).IsW("NOCOUNT") Then
                    noCount = s(2).IsW("ON")
                End If ' other SET options (DATEFORMAT, ANSI_…) mean nothing to PostgreSQL here
            Case "DECLARE" : DeclareVars(s)
            Case "PRINT"
            ' PRINT evaluates nothing and sends nothing back here, whereas SQL Server returns the
            ' printed text to the client as an informational message.
            Case "EXEC", "EXECUTE" : ExecProc(s, 1, Nothing)
            Case Else
                Dim ex = s.FindIndex(Function(k) k.IsW("EXEC", "EXECUTE"))
                If s(0).IsW("INSERT") AndAlso ex > 0 Then
                    ExecProc(s, ex + 1, ToPg(s.Take(ex).ToList(), AddressOf VarSql))
                Else
                    Send(Pg(ToPg(s, AddressOf VarSql)), If(s(0).IsW("SELECT", "WITH"), &HC1, &HC3))
                End If
        End Select
    End Sub

    Private Function VarSql(name As String) As String
        Dim v As String = Nothing
        If vars.TryGetValue(name, v) Then Return v
        Throw New TdsError(137, "Must declare the scalar variable """ & name & """.")
    End Function

    Private Sub DeclareVars(s As List(Of Tok))
        For Each it In Commas(s.Skip(1).ToList())
            Dim name = it(0).Text, j = 1
            If it(j).IsW("AS") Then j += 1
            If it(j).IsW("TABLE") Then
                Dim close As Integer
                Dim defs = Args(it, j + 1, close).Select(Function(c)
                                                             Dim k = 1
                                                             Return Emit({c(0)}) & " " & MapType(c, k) & " " & Emit(c.Skip(k))
                                                         End Function)
                Dim tn = "tv_" & LowerAscii(name.Substring(1))
                Raw("DROP TABLE IF EXISTS " & tn)
                ' A table variable becomes a PostgreSQL temp table, so inside a transaction its
                ' creation and its rows are undone by a rollback, unlike a SQL Server table
                ' variable, which a rollback leaves as it was.
                Raw("CREATE TEMP TABLE " & tn & " (" & String.Join(", ", defs) & ")")
                vars(name) = tn : tableVars.Add(tn)
            Else
                varTypes(name) = MapType(it, j)
                vars(name) = "NULL::" & varTypes(name)
                If j < it.Count AndAlso it(j).IsOp("=") Then Assign(name, it.Skip(j + 1).ToList())
            End If
        Next
    End Sub

    Private Sub Assign(name As String, expr As List(Of Tok))
        Dim ty As String = Nothing
        If Not varTypes.TryGetValue(name, ty) Then VarSql(name) : ty = "text"
        Dim v = Pg("SELECT CAST((" & ToPg(expr, AddressOf VarSql) & ") AS " & ty & ")::text").Rows(0)(0)
        vars(name) = If(TypeOf v Is DBNull, "NULL::" & ty, "CAST(" & Q(CStr(v)) & " AS " & ty & ")")
    End Sub

    ' EXEC [@rc =] name [args]  (from index j of s); target is "INSERT INTO …" for INSERT … EXEC.
    Private Sub ExecProc(s As List(Of Tok), j As Integer, target As String)
        ' The variable in EXEC @rc = … is skipped and never assigned, whereas SQL Server stores
        ' the procedure's return status in it.
        If j + 1 < s.Count AndAlso s(j).Kind = TK.Var AndAlso s(j + 1).IsOp("=") Then j += 2
        Dim parts As New List(Of String)
        While j < s.Count AndAlso (s(j).Kind = TK.Word OrElse s(j).Kind = TK.Ident)
            parts.Add(s(j).Text) : j += 1
            If j < s.Count AndAlso s(j).IsOp(".") Then j += 1 Else Exit While
        End While
        Dim args As New List(Of (String, String))
        If j < s.Count Then
            For Each a In Commas(s.Skip(j).ToList())
                If a.Count > 0 AndAlso a(a.Count - 1).IsW("OUTPUT", "OUT") Then a.RemoveAt(a.Count - 1)
                If a.Count >= 2 AndAlso a(0).Kind = TK.Var AndAlso a(1).IsOp("=") Then
                    args.Add((a(0).Text.Substring(1), ToPg(a.Skip(2).ToList(), AddressOf VarSql)))
                Else
                    args.Add((Nothing, ToPg(a, AddressOf VarSql)))
                End If
            Next
        End If
        CallProc(parts, args, target, Nothing)
    End Sub

    ' Runs the PostgreSQL function standing for a procedure; its rows are the procedure's result
    ' set. Output parameters take the value of the result column of the same name (last row).
    Private Sub CallProc(parts As List(Of String), args As List(Of (String, String)), target As String, outs As List(Of RpcParam))
        Dim name = LowerAscii(parts(parts.Count - 1))
        Dim schema = If(parts.Count > 1, LowerAscii(parts(parts.Count - 2)), Nothing)
        If schema = "dbo" Then schema = Nothing
        Dim key = schema & "." & name, info As (Boolean, String, Boolean)
        If Not procs.TryGetValue(key, info) Then
            Using c As New NpgsqlCommand("SELECT bool_and(p.prorettype = 'void'::regtype), string_agg(p.prosrc, ' '), bool_and(p.prorettype = 'refcursor'::regtype) FROM pg_proc p JOIN pg_namespace n ON n.oid = p.pronamespace " &
                                         "WHERE p.proname = @n AND (n.nspname = @s OR (@s = '' AND n.nspname = ANY (current_schemas(false))))", conn)
                c.Parameters.AddWithValue("n", name) : c.Parameters.AddWithValue("s", If(schema, ""))
                Using rd = c.ExecuteReader()
                    rd.Read()
                    If rd.IsDBNull(0) Then Throw New TdsError(2812, "Could not find stored procedure '" & String.Join(".", parts) & "'.")
                    info = (rd.GetBoolean(0), rd.GetString(1), rd.GetBoolean(2)) : procs(key) = info
                End Using
            End Using
        End If
        Dim isVoid = info.Item1
        Spellings(info.Item2, spell) ' the body's spelling of the names it returns
        Dim fn = If(schema Is Nothing, "", QuoteName(schema) & ".") & QuoteName(name) & "(" &
            String.Join(", ", args.Select(Function(a) If(a.Item1 Is Nothing, "", QuoteName(LowerAscii(a.Item1)) & " => ") & a.Item2)) & ")"
        Dim done As Byte = If(inRpc, &HFF, &HFD)
        If target IsNot Nothing Then
            Send(Pg(target & " SELECT * FROM " & fn), &HC3)
        ElseIf isVoid Then
            Pg("SELECT " & fn)
            w.Done(done, 0, &HE0, 0)
        ElseIf info.Item3 Then
            ' A function whose columns depend on its options returns a cursor: its rows are the result set.
            Dim own = Not inTran
            If own Then Raw("BEGIN")
            Try
                Send(Pg("FETCH ALL FROM " & QuoteName(CStr(Pg("SELECT " & fn).Rows(0)(0)))), &HC1)
            Finally
                If own Then Raw("COMMIT")
            End Try
        Else
            Dim res = Pg("SELECT * FROM " & fn)
            Dim taken = 0
            If outs IsNot Nothing Then
                For Each o In outs
                    Dim c = res.Names.FindIndex(Function(n) String.Equals(n, o.Name.TrimStart("@"c), StringComparison.OrdinalIgnoreCase))
                    If c >= 0 Then
                        taken += 1
                        o.Value = If(res.Rows.Count > 0, res.Rows(res.Rows.Count - 1)(c), DBNull.Value)
                    End If
                Next
            End If
            If taken > 0 AndAlso taken = res.Names.Count Then w.Done(done, 0, &HE0, 0) Else Send(res, &HC1)
        End If
    End Sub

    ' ---- PostgreSQL ----

    Private Sub Raw(sql As String)
        Using c As New NpgsqlCommand(sql, conn)
            c.ExecuteNonQuery()
        End Using
    End Sub

    ' Runs one statement and reads all of its rows. Inside a transaction a savepoint undoes
    ' a failed statement only, as SQL Server does.
    Private Function Pg(sql As String) As Result
        If Program.Trace Then Console.WriteLine("  pg: " & sql)
        Dim sp = inTran
        If sp Then Raw("SAVEPOINT tds_stmt")
        Try
            Dim res As New Result
            Using cmd As New NpgsqlCommand(sql, conn)
                Using rd = cmd.ExecuteReader()
                    If rd.FieldCount > 0 Then
                        res.HasRows = True
                        Dim schema = rd.GetColumnSchema()
                        For c = 0 To rd.FieldCount - 1
                            res.Names.Add(rd.GetName(c))
                            res.Types.Add(TokenWriter.ForClr(rd.GetFieldType(c), rd.GetDataTypeName(c), If(schema(c).ColumnSize, -1)))
                        Next
                        While rd.Read()
                            Dim vals(rd.FieldCount - 1) As Object
                            For c = 0 To rd.FieldCount - 1
                                If rd.IsDBNull(c) Then
                                    vals(c) = DBNull.Value
                                Else
                                    Try
                                        vals(c) = rd.GetValue(c)
                                    Catch ex As InvalidCastException
                                        vals(c) = rd.GetFieldValue(Of String)(c)
                                    End Try
                                End If
                            Next
                            res.Rows.Add(vals)
                        End While
                    End If
                    rd.Close()
                    res.Affected = rd.RecordsAffected
                End Using
            End Using
            If sp Then Raw("RELEASE SAVEPOINT tds_stmt")
            For c = 0 To res.Types.Count - 1
                If res.Types(c).Tag = &H6C Then
                    Dim ci = c
                    res.Types(c).Scale = CByte(res.Rows.Select(Function(r) If(TypeOf r(ci) Is Decimal, (Decimal.GetBits(CDec(r(ci)))(3) >> 16) And &HFF, 0)).DefaultIfEmpty(0).Max())
                End If
            Next
            Return res
        Catch ex As Exception When Not (TypeOf ex Is IOException)
            If sp AndAlso conn.State = ConnectionState.Open Then
                Try
                    Raw("ROLLBACK TO SAVEPOINT tds_stmt") : Raw("RELEASE SAVEPOINT tds_stmt")
                Catch
                End Try
            End If
            Console.WriteLine("failed: " & sql & vbLf & "  " & ex.Message)
            Dim pe = TryCast(ex, PostgresException)
            If pe Is Nothing Then Throw New TdsError(50000, ex.Message)
            ' A figure written with thousands separators ("1,500.00"), as SQL Server takes it into a money column.
            Dim fig = Text.RegularExpressions.Regex.Match(pe.MessageText, "^invalid input syntax for type \w+: ""(-?\d{1,3}(,\d{3})+(\.\d+)?)""$")
            If pe.SqlState = "22P02" AndAlso fig.Success AndAlso sql.Contains("'" & fig.Groups(1).Value & "'") Then
                Return Pg(sql.Replace("'" & fig.Groups(1).Value & "'", "'" & fig.Groups(1).Value.Replace(",", "") & "'"))
            End If
            ' SQL Server converts a COALESCE's '' to 0 for a number, and a number to text for a text column.
            Dim at = pe.Position - 1
            If pe.SqlState = "22P02" AndAlso pe.MessageText.EndsWith(": """"") AndAlso at >= 0 AndAlso String.CompareOrdinal(sql, at, "''", 0, 2) = 0 Then
                Return Pg(sql.Remove(at, 2).Insert(at, "0"))
            End If
            Dim lit = If(at >= 0, Text.RegularExpressions.Regex.Match(sql.Substring(at), "^-?\d+(\.\d+)?"), Nothing)
            If pe.SqlState = "42804" AndAlso pe.MessageText.StartsWith("COALESCE types") AndAlso lit IsNot Nothing AndAlso lit.Success Then
                Return Pg(sql.Remove(at, lit.Length).Insert(at, "'" & lit.Value & "'"))
            End If
            ' Only these four PostgreSQL states get SQL Server error numbers. Every other failure
            ' is reported as 50000, the number SQL Server gives user-raised messages rather than
            ' its own engine errors.
            Dim num = If(pe.SqlState = "23505", 2627, If(pe.SqlState = "42P01", 208, If(pe.SqlState = "42703", 207, If(pe.SqlState = "23503", 547, 50000))))
            Throw New TdsError(num, pe.MessageText)
        End Try
    End Function

    ' Sends a statement's result: its rows (if it has a row description) and a DONE with the count.
    Private Sub Send(res As Result, curCmd As Integer)
        Dim done As Byte = If(inRpc, &HFF, &HFD)
        Dim mark = w.B.Length
        Try
            SendRows(res, curCmd, done)
        Catch ex As Exception When Not (TypeOf ex Is TdsError)
            w.B.SetLength(mark) : w.B.Position = mark
            Throw New TdsError(50000, "Result value not representable: " & ex.Message)
        End Try
    End Sub

    Private Sub SendRows(res As Result, curCmd As Integer, done As Byte)
        If res.HasRows Then
            Dim cols = res.Names.Select(Function(n, k) New TdsColumn With {.Name = Restore(n), .Type = res.Types(k)}).ToList()
            w.ColMetadata(cols)
            For Each r In res.Rows
                w.Row(cols, r)
            Next
            w.Done(done, If(noCount, 0, &H10), curCmd, res.Rows.Count)
        Else
            w.Done(done, If(noCount OrElse res.Affected < 0, 0, &H10), curCmd, Math.Max(res.Affected, 0))
        End If
    End Sub

    ' The spelling of a column name as the SQL sent (or the db/ scripts) wrote it.
    Private Function Restore(n As String) As String
        If n = "?column?" Then Return ""
        Dim v As String = Nothing
        If spell.TryGetValue(n.ToLowerInvariant(), v) OrElse Program.DbSpellings.TryGetValue(n.ToLowerInvariant(), v) Then Return v
        Return n
    End Function

    ' ---- values as SQL ----

    Public Shared Function Q(s As String) As String
        ' NUL characters are removed from string values, which SQL Server would store as part of
        ' the string.
        Return "'" & s.Replace("'", "''").Replace(ChrW(0), "") & "'"
    End Function

    Public Shared Function QuoteName(s As String) As String
        Return """" & s.Replace("""", """""") & """"
    End Function

    ' A parameter value as a PostgreSQL literal. Quoted literals take the type their use needs,
    ' as SQL Server's implicit conversions do; a table-valued parameter becomes a JSON array of
    ' rows (each an array of column values).
    Public Shared Function Lit(v As Object) As String
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return "NULL"
        If TypeOf v Is String Then Return Q(CStr(v))
        If TypeOf v Is Boolean Then Return If(CBool(v), "'1'", "'0'")
        If TypeOf v Is DateTime Then Return Q(CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", Inv))
        If TypeOf v Is Byte() Then Return "'\x" & Convert.ToHexString(CType(v, Byte())) & "'"
        If TypeOf v Is List(Of Object()) Then
            Dim rows = CType(v, List(Of Object())).Select(Function(r) r.Select(Function(x) If(TypeOf x Is DBNull, Nothing, x)).ToArray())
            Return Q(System.Text.Json.JsonSerializer.Serialize(rows))
        End If
        If TypeOf v Is IFormattable Then Return Q(CType(v, IFormattable).ToString(Nothing, Inv))
        Return Q(v.ToString())
    End Function
End Class
