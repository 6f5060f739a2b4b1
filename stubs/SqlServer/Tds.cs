// Stands in for SQL Server: the TDS side (packets, PRELOGIN, LOGIN7, batches, RPC, transactions, result tokens).
using System.Net.Sockets;
using System.Text;

namespace SqlServer;

enum CT { Int1, Int2, Int4, Int8, Bit, Float4, Float8, Decimal, DateTime, Guid, NVarChar, VarBinary }

class Col
{
    public string Name = "";
    public CT Type = CT.Int4;
    public byte Prec = 18, Scale = 0;
    public bool Max;
}

class TdsWriter
{
    public MemoryStream Ms = new();
    public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };
    public void U8(int v) => Ms.WriteByte((byte)v);
    public void U16(int v) { U8(v & 0xFF); U8((v >> 8) & 0xFF); }
    public void U32(uint v) { U16((int)(v & 0xFFFF)); U16((int)(v >> 16)); }
    public void I32(int v) => U32((uint)v);
    public void U64(ulong v) { U32((uint)v); U32((uint)(v >> 32)); }
    public void Bytes(byte[] b) => Ms.Write(b, 0, b.Length);
    public void BVar(string s) { U8(s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }
    public void USVar(string s) { U16(s.Length); Bytes(Encoding.Unicode.GetBytes(s)); }
    public long Pos => Ms.Length;
    public void Patch16(long at, int v) { var b = Ms.GetBuffer(); b[at] = (byte)v; b[at + 1] = (byte)(v >> 8); }

    public void EnvChange(int type, string nv, string ov)
    {
        U8(0xE3); long at = Pos; U16(0); U8(type); BVar(nv); BVar(ov); Patch16(at, (int)(Pos - at - 2));
    }
    public void EnvChangeBytes(int type, byte[] nv, byte[] ov)
    {
        U8(0xE3); U16(3 + nv.Length + ov.Length); U8(type); U8(nv.Length); Bytes(nv); U8(ov.Length); Bytes(ov);
    }
    public void Done(int token, int status, long count, int curCmd = 0xC1)
    {
        U8(token); U16(status); U16(curCmd); U64((ulong)count);
    }
    public void Message(bool error, int number, int state, int cls, string msg, string proc, int line)
    {
        U8(error ? 0xAA : 0xAB); long at = Pos; U16(0);
        // The server name in every message is fixed, where SQL Server sends its own.
        I32(number); U8(state); U8(cls); USVar(msg); BVar("SQLSTANDIN"); BVar(proc); I32(line);
        Patch16(at, (int)(Pos - at - 2));
    }

    public void TypeInfo(Col c)
    {
        switch (c.Type)
        {
            case CT.Int1: U8(0x26); U8(1); break;
            case CT.Int2: U8(0x26); U8(2); break;
            case CT.Int4: U8(0x26); U8(4); break;
            case CT.Int8: U8(0x26); U8(8); break;
            case CT.Bit: U8(0x68); U8(1); break;
            case CT.Float4: U8(0x6D); U8(4); break;
            case CT.Float8: U8(0x6D); U8(8); break;
            case CT.Decimal: U8(0x6A); U8(17); U8(c.Prec); U8(c.Scale); break;
            case CT.DateTime: U8(0x6F); U8(8); break;
            case CT.Guid: U8(0x24); U8(16); break;
            // Every string column that is not max is declared as 8000 bytes with the one fixed
            // collation, where SQL Server sends the column's own length and collation.
            case CT.NVarChar: U8(0xE7); U16(c.Max ? 0xFFFF : 8000); Bytes(Collation); break;
            case CT.VarBinary: U8(0xA5); U16(c.Max ? 0xFFFF : 8000); break;
        }
    }

    public void ColMetadata(List<Col> cols)
    {
        U8(0x81); U16(cols.Count);
        foreach (var c in cols) { U32(0); U16(0x09); TypeInfo(c); BVar(c.Name); }
    }

    public void Value(Col c, object v)
    {
        bool nul = v == null || v is DBNull;
        switch (c.Type)
        {
            case CT.Int1: case CT.Int2: case CT.Int4: case CT.Int8:
                {
                    int n = c.Type == CT.Int1 ? 1 : c.Type == CT.Int2 ? 2 : c.Type == CT.Int4 ? 4 : 8;
                    if (nul) { U8(0); break; }
                    long l = Conv.ToLong(v); U8(n);
                    for (int i = 0; i < n; i++) U8((int)(l >> (8 * i)) & 0xFF);
                    break;
                }
            case CT.Bit: if (nul) U8(0); else { U8(1); U8(Conv.ToLong(v) != 0 ? 1 : 0); } break;
            case CT.Float4: if (nul) U8(0); else { U8(4); Bytes(BitConverter.GetBytes((float)Conv.ToDouble(v))); } break;
            case CT.Float8: if (nul) U8(0); else { U8(8); Bytes(BitConverter.GetBytes(Conv.ToDouble(v))); } break;
            case CT.Decimal:
                {
                    if (nul) { U8(0); break; }
                    decimal d = Math.Round(Conv.ToDecimal(v), c.Scale);
                    var bits = decimal.GetBits(d);
                    var big = new System.Numerics.BigInteger((uint)bits[0]) + (new System.Numerics.BigInteger((uint)bits[1]) << 32) + (new System.Numerics.BigInteger((uint)bits[2]) << 64);
                    int sc = (bits[3] >> 16) & 0xFF;
                    while (sc < c.Scale) { big *= 10; sc++; }
                    U8(17); U8(d < 0 ? 0 : 1);
                    var bb = big.ToByteArray(); var o = new byte[16]; Array.Copy(bb, o, Math.Min(16, bb.Length)); Bytes(o);
                    break;
                }
            case CT.DateTime:
                {
                    if (nul) { U8(0); break; }
                    var dt = Conv.ToDate(v); var b = new DateTime(1900, 1, 1);
                    int days = (int)Math.Floor((dt - b).TotalDays);
                    var rest = dt - b.AddDays(days);
                    U8(8); I32(days); U32((uint)Math.Round(rest.TotalMilliseconds * 0.3));
                    break;
                }
            case CT.Guid: if (nul) U8(0); else { U8(16); Bytes(Guid.Parse(Conv.ToStr(v)).ToByteArray()); } break;
            case CT.NVarChar:
                {
                    if (nul) { if (c.Max) U64(ulong.MaxValue); else U16(0xFFFF); break; }
                    Plp(c.Max, Encoding.Unicode.GetBytes(Conv.ToStr(v))); break;
                }
            case CT.VarBinary:
                {
                    if (nul) { if (c.Max) U64(ulong.MaxValue); else U16(0xFFFF); break; }
                    Plp(c.Max, v is byte[] bb ? bb : Encoding.UTF8.GetBytes(Conv.ToStr(v))); break;
                }
        }
    }
    void Plp(bool max, byte[] b)
    {
        if (!max) { U16(b.Length); Bytes(b); return; }
        U64((ulong)b.Length); if (b.Length > 0) { U32((uint)b.Length); Bytes(b); } U32(0);
    }
}

class TdsReader
{
    public byte[] B; public int P;
    public TdsReader(byte[] b, int p = 0) { B = b; P = p; }
    public bool End => P >= B.Length;
    public int U8() => B[P++];
    public int U16() { int v = B[P] | (B[P + 1] << 8); P += 2; return v; }
    public uint U32() { uint v = BitConverter.ToUInt32(B, P); P += 4; return v; }
    public ulong U64() { ulong v = BitConverter.ToUInt64(B, P); P += 8; return v; }
    public byte[] Bytes(int n) { var r = new byte[n]; Array.Copy(B, P, r, 0, n); P += n; return r; }
    public string Uni(int chars) { var s = Encoding.Unicode.GetString(B, P, chars * 2); P += chars * 2; return s; }
    public string BVar() => Uni(U8());
    public void SkipAllHeaders() { if (B.Length - P >= 4) { uint n = BitConverter.ToUInt32(B, P); if (n >= 4 && n <= B.Length - P) P += (int)n; } }
}

class Tvp { public string Type; public List<object[]> Rows = new(); }

class RpcParam
{
    public string Name = "";
    public bool Output;
    public object Value;
    public Col Type = new();
    public Encoding Enc = Encoding.Unicode;
}

// One client connection: reads TDS messages and answers them through the engine.
class TdsSession
{
    readonly NetworkStream stream;
    int packetSize = 4096;
    uint tdsVersion = 0x74000004;
    public Engine Eng;
    byte[] tranId = new byte[8];

    public TdsSession(TcpClient c) { stream = c.GetStream(); }

    // MARS: after login the client may wrap TDS packets in SMP frames (16-byte header), one logical session per SID.
    class Smp { public uint Seq, ClientWnd, MyWnd = 4; public List<byte> In = new(); public Queue<byte[]> Out = new(); public MemoryStream Msg; public int Type; public bool Reset; }
    readonly Dictionary<int, Smp> smp = new();
    bool mars;
    readonly Smp plain = new();
    readonly Queue<byte[]> stash = new();
    int curSid; long lastCheck;

    // Called while a request runs: has the client sent an attention (cancel) for it?
    bool Attention()
    {
        long now = Environment.TickCount64;
        if (now - lastCheck < 100) return false;
        lastCheck = now;
        if (!mars)
        {
            if (!stream.DataAvailable) return false;
            var (_, pkt) = ReadPacket();
            if (pkt != null && pkt[0] == 6) return true;
            if (pkt != null) stash.Enqueue(pkt);
            return false;
        }
        var one = new byte[1];
        while (stream.DataAvailable) { if (!ReadFull(one, 1) || one[0] != 0x53 || !ReadSmp()) return false; }
        if (!smp.TryGetValue(curSid, out var st) || st.In.Count < 8 || st.In[0] != 6) return false;
        st.In.RemoveRange(0, Math.Min(st.In.Count, (st.In[2] << 8) | st.In[3]));
        return true;
    }

    (int sid, int type, byte[] data, bool reset)? ReadMessage()
    {
        while (true)
        {
            var (sid, pkt) = ReadPacket();
            if (pkt == null) return null;
            var st = mars ? smp[sid] : plain;
            if (st.Msg == null) { st.Msg = new MemoryStream(); st.Type = pkt[0]; st.Reset = (pkt[1] & 0x08) != 0; }
            st.Msg.Write(pkt, 8, pkt.Length - 8);
            if ((pkt[1] & 1) != 0) { var d = st.Msg.ToArray(); st.Msg = null; return (sid, st.Type, d, st.Reset); }
        }
    }

    (int sid, byte[] pkt) ReadPacket()
    {
        while (true)
        {
            if (mars)
                foreach (var kv in smp)
                {
                    var buf = kv.Value.In;
                    if (buf.Count >= 8 && buf.Count >= ((buf[2] << 8) | buf[3])) { int n = (buf[2] << 8) | buf[3]; var p = buf.GetRange(0, n).ToArray(); buf.RemoveRange(0, n); return (kv.Key, p); }
                }
            if (stash.Count > 0) return (0, stash.Dequeue());
            var first = new byte[1];
            if (!ReadFull(first, 1)) return (0, null);
            if (first[0] == 0x53) { mars = true; if (!ReadSmp()) return (0, null); continue; }
            var h = new byte[8]; h[0] = first[0];
            if (!ReadFull(h, 7, 1)) return (0, null);
            int len = (h[2] << 8) | h[3];
            var pkt = new byte[len]; Array.Copy(h, pkt, 8);
            if (!ReadFull(pkt, len - 8, 8)) return (0, null);
            return (0, pkt);
        }
    }

    bool ReadSmp()
    {
        var h = new byte[16]; h[0] = 0x53;
        if (!ReadFull(h, 15, 1)) return false;
        int flags = h[1], sid = BitConverter.ToUInt16(h, 2);
        uint len = BitConverter.ToUInt32(h, 4), seq = BitConverter.ToUInt32(h, 8), wnd = BitConverter.ToUInt32(h, 12);
        var body = new byte[len - 16];
        if (!ReadFull(body, body.Length)) return false;
        Program.Trace($"smp in flags={flags} sid={sid} len={len} seq={seq} wnd={wnd}");
        if ((flags & 1) != 0) smp[sid] = new Smp();
        if (!smp.TryGetValue(sid, out var st)) return true;
        st.ClientWnd = wnd;
        if ((flags & 8) != 0)
        {
            st.In.AddRange(body);
            if (seq + 2 > st.MyWnd) { st.MyWnd = seq + 8; SmpFrame(2, sid, st, Array.Empty<byte>()); }
        }
        if ((flags & 4) != 0) { smp.Remove(sid); return true; }
        return true;
    }

    void SmpFrame(int flags, int sid, Smp st, byte[] data)
    {
        Program.Trace($"smp out flags={flags} sid={sid} len={data.Length + 16} seq={st.Seq} wnd={st.MyWnd}");
        var f = new byte[16 + data.Length];
        f[0] = 0x53; f[1] = (byte)flags; BitConverter.GetBytes((ushort)sid).CopyTo(f, 2); BitConverter.GetBytes((uint)f.Length).CopyTo(f, 4);
        BitConverter.GetBytes(st.Seq).CopyTo(f, 8); BitConverter.GetBytes(st.MyWnd).CopyTo(f, 12);
        data.CopyTo(f, 16); stream.Write(f);
    }

    bool ReadFull(byte[] b, int n, int o = 0)
    {
        n += o;
        while (o < n) { int r = stream.Read(b, o, n - o); if (r <= 0) return false; o += r; }
        return true;
    }

    void Send(int sid, int type, byte[] data)
    {
        var st = mars && smp.TryGetValue(sid, out var x) ? x : null;
        int max = packetSize - 8 - (st != null ? 16 : 0), off = 0; byte id = 1;
        do
        {
            int n = Math.Min(max, data.Length - off);
            var p = new byte[n + 8];
            p[0] = (byte)type; p[1] = (byte)(off + n >= data.Length ? 1 : 0);
            p[2] = (byte)((n + 8) >> 8); p[3] = (byte)(n + 8); p[6] = id++;
            Array.Copy(data, off, p, 8, n);
            if (st == null) stream.Write(p); else st.Out.Enqueue(p);
            off += n;
        } while (off < data.Length);
        // Mono's client cannot send SMP ACKs (its control packets fail), so its window is not waited for.
        while (st != null && st.Out.Count > 0) { st.Seq++; SmpFrame(8, sid, st, st.Out.Dequeue()); }
    }

    public void Run()
    {
        try
        {
            while (true)
            {
                var m = ReadMessage();
                if (m == null) break;
                var (sid, type, data, reset) = m.Value;
                var w = new TdsWriter(); curSid = sid;
                try
                {
                    if (reset && Eng != null) Eng.Reset();
                    switch (type)
                    {
                        case 0x12: PreLogin(data, w); break;
                        case 0x10: if (!Login(data, w)) { Send(sid, 4, w.Ms.ToArray()); return; } break;
                        case 0x01: Batch(data, w); break;
                        case 0x03: Rpc(data, w); break;
                        case 0x0E: TranMgr(data, w); break;
                        case 0x06: w.Done(0xFD, 0x20, 0); break;
                        default: w.Message(true, 50000, 1, 16, "Unsupported TDS message " + type, "", 1); w.Done(0xFD, 2, 0); break;
                    }
                }
                catch (Exception e) when (e is not IOException && e is not SocketException)
                {
                    Console.Error.WriteLine(e);
                    w = new TdsWriter(); w.Message(true, 50000, 1, 16, e.Message, "", 1); w.Done(0xFD, 2, 0);
                }
                Send(sid, 4, w.Ms.ToArray());
            }
        }
        catch (IOException) { }
        catch (SocketException) { }
        catch (Exception e) { Console.Error.WriteLine(e); }
        finally { Eng?.Close(); stream.Close(); }
    }

    void PreLogin(byte[] d, TdsWriter w)
    {
        int marsReq = 0;
        for (int i = 0; i + 4 < d.Length && d[i] != 0xFF; i += 5) if (d[i] == 4) marsReq = d[(d[i + 1] << 8) | d[i + 2]];
        // VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS (as asked)
        var opts = new (int tok, byte[] val)[] { (0, new byte[] { 16, 0, 0x10, 0x00, 0, 0 }), (1, new byte[] { 2 }), (2, new byte[] { 0 }), (3, new byte[4]), (4, new byte[] { (byte)marsReq }) };
        int off = opts.Length * 5 + 1;
        foreach (var o in opts) { w.U8(o.tok); w.U8(off >> 8); w.U8(off & 0xFF); w.U8(0); w.U8(o.val.Length); off += o.val.Length; }
        w.U8(0xFF);
        foreach (var o in opts) w.Bytes(o.val);
    }

    bool Login(byte[] d, TdsWriter w)
    {
        uint ver = BitConverter.ToUInt32(d, 4);
        tdsVersion = (ver >> 24) >= 0x74 ? 0x74000004 : ((ver & 0xFF) << 24) | ((ver >> 8 & 0xFF) << 16) | ((ver >> 16 & 0xFF) << 8) | (ver >> 24);
        if (ver == 0x74000004 || ver == 0x730B0003 || ver == 0x730A0003 || ver == 0x72090002 || ver == 0x71000001 || ver == 0x70000000)
            tdsVersion = ver;
        int req = (int)BitConverter.ToUInt32(d, 8);
        string Field(int at) { int o = BitConverter.ToUInt16(d, at), n = BitConverter.ToUInt16(d, at + 2); return Encoding.Unicode.GetString(d, o, n * 2); }
        string user = Field(40), db = Field(68);
        // An empty database name falls back to master, where SQL Server uses the login's default
        // database.
        if (db == "") db = "master";
        // LOGIN7 sends the password with each byte's halves swapped and XORed with 0xA5.
        var pw = new byte[BitConverter.ToUInt16(d, 46) * 2];
        for (int k = 0; k < pw.Length; k++) { int x = d[BitConverter.ToUInt16(d, 44) + k] ^ 0xA5; pw[k] = (byte)(((x << 4) | (x >> 4)) & 0xFF); }
        if (Engine.LoginRefused(user, Encoding.Unicode.GetString(pw)))
        {
            w.Message(true, 18456, 1, 14, $"Login failed for user '{user}'.", "", 1);
            w.Done(0xFD, 2, 0); return false;
        }
        try { Eng = new Engine(db, user) { Cancelled = Attention }; }
        catch (Exception e)
        {
            w.Message(true, 4060, 1, 11, $"Cannot open database \"{db}\" requested by the login. The login failed. ({e.Message})", "", 1);
            w.Done(0xFD, 2, 0); return false;
        }
        w.EnvChange(1, Eng.DbName, "master");
        w.EnvChangeBytes(7, TdsWriter.Collation, Array.Empty<byte>());
        w.EnvChange(2, "us_english", "");
        w.U8(0xAD); long at = w.Pos; w.U16(0); w.U8(1);
        w.U8((int)(tdsVersion >> 24)); w.U8((int)(tdsVersion >> 16) & 0xFF); w.U8((int)(tdsVersion >> 8) & 0xFF); w.U8((int)tdsVersion & 0xFF);
        w.BVar("Microsoft SQL Server"); w.U8(16); w.U8(0); w.U8(0x10); w.U8(0);
        w.Patch16(at, (int)(w.Pos - at - 2));
        if (req >= 512 && req <= 32767) { w.EnvChange(4, req.ToString(), packetSize.ToString()); packetSize = req; }
        w.Done(0xFD, 0, 0);
        return true;
    }

    bool NewHeaders => tdsVersion >= 0x72000000;

    void Batch(byte[] d, TdsWriter w)
    {
        var r = new TdsReader(d);
        if (NewHeaders) r.SkipAllHeaders();
        string sql = Encoding.Unicode.GetString(d, r.P, d.Length - r.P);
        var o = new Output(w, this);
        try { Eng.RunBatch(sql, null, o); }
        catch (CancelledException) { w.Ms.SetLength(0); w.Done(0xFD, 0x20, 0); return; }
        o.Finish(false);
    }

    static readonly string[] procIds = { "", "sp_cursor", "sp_cursoropen", "sp_cursorprepare", "sp_cursorexecute", "sp_cursorprepexec", "sp_cursorunprepare", "sp_cursorfetch", "sp_cursoroption", "sp_cursorclose", "sp_executesql", "sp_prepare", "sp_execute", "sp_prepexec", "sp_prepexecrpc", "sp_unprepare" };

    void Rpc(byte[] d, TdsWriter w)
    {
        var r = new TdsReader(d);
        if (NewHeaders) r.SkipAllHeaders();
        while (!r.End)
        {
            int nl = r.U16();
            string name = nl == 0xFFFF ? procIds[r.U16()] : r.Uni(nl);
            r.U16();
            var ps = new List<RpcParam>();
            while (!r.End && r.B[r.P] != 0x80 && r.B[r.P] != 0xFF && r.B[r.P] != 0xFE)
                ps.Add(ReadParam(r));
            var o = new Output(w, this);
            Dictionary<string, object> outs; int? status;
            try { outs = Eng.RunRpc(name, ps, o, out status); }
            catch (CancelledException) { w.Ms.SetLength(0); w.Done(0xFD, 0x20, 0); return; }
            if (status != null) { w.U8(0x79); w.I32(status.Value); }
            for (int i = 0; i < ps.Count; i++)
            {
                var p = ps[i];
                if (!p.Output || outs == null) continue;
                outs.TryGetValue(p.Name.ToLowerInvariant(), out var v);
                w.U8(0xAC); w.U16(i); w.BVar(p.Name); w.U8(1); w.U32(0); w.U16(1);
                w.TypeInfo(p.Type); w.Value(p.Type, FitOut(p.Type, v));
            }
            o.Finish(true);
            if (!r.End) r.U8();
        }
    }

    static object FitOut(Col c, object v)
    {
        if (v == null) return null;
        try
        {
            switch (c.Type)
            {
                case CT.NVarChar: return Conv.ToStr(v);
                case CT.DateTime: Conv.ToDate(v); return v;
                case CT.Guid: Guid.Parse(Conv.ToStr(v)); return v;
                case CT.VarBinary: return v;
                default: Conv.ToDouble(v); return v;
            }
        }
        catch { return null; }
    }

    RpcParam ReadParam(TdsReader r)
    {
        var p = new RpcParam { Name = r.BVar() };
        int status = r.U8(); p.Output = (status & 1) != 0;
        int t = r.U8(); var c = p.Type;
        object v = null;
        switch (t)
        {
            case 0x30: c.Type = CT.Int1; v = (long)r.U8(); break;
            case 0x32: c.Type = CT.Bit; v = (long)r.U8(); break;
            case 0x34: c.Type = CT.Int2; v = (long)(short)r.U16(); break;
            case 0x38: c.Type = CT.Int4; v = (long)(int)r.U32(); break;
            case 0x7F: c.Type = CT.Int8; v = (long)r.U64(); break;
            case 0x3E: c.Type = CT.Float8; v = BitConverter.ToDouble(r.Bytes(8)); break;
            case 0x3B: c.Type = CT.Float4; v = (double)BitConverter.ToSingle(r.Bytes(4)); break;
            case 0x3D: c.Type = CT.DateTime; v = DateTimeVal(r, 8); break;
            case 0x3A: c.Type = CT.DateTime; v = DateTimeVal(r, 4); break;
            case 0x3C: c.Type = CT.Decimal; c.Prec = 19; c.Scale = 4; v = Money(r, 8); break;
            case 0x7A: c.Type = CT.Decimal; c.Prec = 10; c.Scale = 4; v = Money(r, 4); break;
            case 0x1F: break;
            case 0x26:
                {
                    int ml = r.U8(); c.Type = ml == 1 ? CT.Int1 : ml == 2 ? CT.Int2 : ml == 4 ? CT.Int4 : CT.Int8;
                    int n = r.U8(); if (n == 0) break;
                    long l = 0; for (int i = 0; i < n; i++) l |= (long)r.U8() << (8 * i);
                    v = n == 1 ? l : n == 2 ? (short)l : n == 4 ? (int)l : l; break;
                }
            case 0x68: r.U8(); c.Type = CT.Bit; { int n = r.U8(); if (n > 0) v = (long)r.U8(); } break;
            case 0x6D:
                {
                    int ml = r.U8(); c.Type = ml == 4 ? CT.Float4 : CT.Float8;
                    int n = r.U8(); if (n == 4) v = (double)BitConverter.ToSingle(r.Bytes(4)); else if (n == 8) v = BitConverter.ToDouble(r.Bytes(8));
                    break;
                }
            case 0x6E: { r.U8(); c.Type = CT.Decimal; c.Prec = 19; c.Scale = 4; int n = r.U8(); if (n > 0) v = Money(r, n); break; }
            case 0x6F: { r.U8(); c.Type = CT.DateTime; int n = r.U8(); if (n > 0) v = DateTimeVal(r, n); break; }
            case 0x24: { r.U8(); c.Type = CT.Guid; int n = r.U8(); if (n > 0) v = new Guid(r.Bytes(16)).ToString().ToUpperInvariant(); break; }
            case 0x6A: case 0x6C:
                {
                    r.U8(); c.Type = CT.Decimal; c.Prec = (byte)r.U8(); c.Scale = (byte)r.U8();
                    int n = r.U8(); if (n == 0) break;
                    int sign = r.U8(); var mag = new System.Numerics.BigInteger(r.Bytes(n - 1).Concat(new byte[] { 0 }).ToArray());
                    var q = System.Numerics.BigInteger.DivRem(mag, System.Numerics.BigInteger.Pow(10, c.Scale), out var rem);
                    if (rem.IsZero && q < long.MaxValue) { v = sign == 0 ? -(long)q : (long)q; break; }
                    var dv = (double)mag / Math.Pow(10, c.Scale); v = sign == 0 ? -dv : dv; break;
                }
            case 0x28: { c.Type = CT.DateTime; int n = r.U8(); if (n == 3) v = Conv.DateStr(new DateTime(1, 1, 1).AddDays(r.U8() | (r.U8() << 8) | (r.U8() << 16))); break; }
            case 0x29: case 0x2A: case 0x2B:
                {
                    int sc = r.U8(); c.Type = CT.DateTime; int n = r.U8(); if (n == 0) break;
                    var b = r.Bytes(n); int tl = sc <= 2 ? 3 : sc <= 4 ? 4 : 5;
                    ulong tv = 0; for (int i = 0; i < Math.Min(tl, n); i++) tv |= (ulong)b[i] << (8 * i);
                    var time = TimeSpan.FromTicks((long)(tv * (ulong)Math.Pow(10, 7 - sc)));
                    // time parameters become hh:mm:ss strings, so fractions of a second are lost.
                    if (t == 0x29) { v = time.ToString(@"hh\:mm\:ss"); c.Type = CT.NVarChar; break; }
                    int days = b[tl] | (b[tl + 1] << 8) | (b[tl + 2] << 16);
                    // For datetimeoffset the offset bytes after the date are not read, so the
                    // value keeps the stored UTC date and time and drops the offset.
                    v = Conv.DateStr(new DateTime(1, 1, 1).AddDays(days) + time); break;
                }
            case 0xE7: case 0xEF: case 0xA7: case 0xAF:
                {
                    int ml = r.U16(); var coll = r.Bytes(5); c.Type = CT.NVarChar; c.Max = ml == 0xFFFF;
                    var enc = t == 0xE7 || t == 0xEF ? Encoding.Unicode : Conv.CollationEncoding(coll);
                    p.Enc = enc;
                    var b = ml == 0xFFFF ? Plp(r) : ReadLen16(r);
                    if (b != null) v = enc.GetString(b); break;
                }
            case 0xA5: case 0xAD:
                {
                    int ml = r.U16(); c.Type = CT.VarBinary; c.Max = ml == 0xFFFF;
                    v = ml == 0xFFFF ? Plp(r) : ReadLen16(r); break;
                }
            case 0x63: case 0x23: case 0x22:
                {
                    r.U32(); var enc = Encoding.Unicode;
                    if (t != 0x22) { var coll = r.Bytes(5); if (t == 0x23) enc = Conv.CollationEncoding(coll); }
                    c.Type = t == 0x22 ? CT.VarBinary : CT.NVarChar; c.Max = true;
                    uint n = r.U32(); if (n == 0xFFFFFFFF) break;
                    var b = r.Bytes((int)n); v = t == 0x22 ? b : enc.GetString(b); break;
                }
            case 0xF1: { if (r.U8() != 0) { r.BVar(); r.BVar(); r.Uni(r.U16()); } var b = Plp(r); c.Type = CT.NVarChar; c.Max = true; if (b != null) v = Encoding.Unicode.GetString(b); break; }
            case 0xF3: v = Tvp(r); break;
            // sql_variant, CLR types and other types not handled above fail the whole request,
            // where SQL Server accepts them.
            default: throw new Exception("Unsupported parameter type 0x" + t.ToString("X2"));
        }
        p.Value = v;
        return p;
    }
    // A table-valued parameter: type name, column type infos, then rows of values read as unnamed parameters of those types.
    Tvp Tvp(TdsReader r)
    {
        r.BVar(); r.BVar(); var tv = new Tvp { Type = r.BVar() }; var infos = new List<byte[]>();
        int n = r.U16(); if (n == 0xFFFF) n = 0;
        for (int i = 0; i < n; i++)
        {
            r.U32(); r.U16(); int t = r.B[r.P];
            int len = t is 0x26 or 0x68 or 0x6D or 0x6E or 0x6F or 0x24 or 0x29 or 0x2A or 0x2B ? 2 : t is 0x6A or 0x6C ? 4 : t is 0xE7 or 0xEF or 0xA7 or 0xAF ? 8 : t is 0xA5 or 0xAD ? 3 : 1;
            infos.Add(r.Bytes(len)); r.BVar();
        }
        for (int k; (k = r.U8()) != 0;) { int c = r.U16(); r.Bytes(c * (k == 0x10 ? 3 : 2)); }
        while (r.U8() == 1)
            tv.Rows.Add(infos.Select(ti => { var sub = new TdsReader(new byte[] { 0, 0 }.Concat(ti).Concat(r.B.Skip(r.P)).ToArray()); var v = ReadParam(sub).Value; r.P += sub.P - 2 - ti.Length; return v; }).ToArray());
        return tv;
    }
    static byte[] ReadLen16(TdsReader r) { int n = r.U16(); return n == 0xFFFF ? null : r.Bytes(n); }
    static byte[] Plp(TdsReader r)
    {
        ulong total = r.U64(); if (total == ulong.MaxValue) return null;
        var ms = new MemoryStream();
        while (true) { uint n = r.U32(); if (n == 0) break; ms.Write(r.Bytes((int)n)); }
        return ms.ToArray();
    }
    static object Money(TdsReader r, int n)
    {
        long l = n == 4 ? (int)r.U32() : ((long)(int)r.U32() << 32) | r.U32();
        return l % 10000 == 0 ? (object)(l / 10000) : l / 10000.0;
    }
    static object DateTimeVal(TdsReader r, int n)
    {
        var b = new DateTime(1900, 1, 1);
        if (n == 4) { int dd = r.U16(), mm = r.U16(); return Conv.DateStr(b.AddDays(dd).AddMinutes(mm)); }
        int days = (int)r.U32(); uint ticks = r.U32();
        return Conv.DateStr(b.AddDays(days).AddMilliseconds(Math.Round(ticks / 0.3)));
    }

    void TranMgr(byte[] d, TdsWriter w)
    {
        var r = new TdsReader(d);
        if (NewHeaders) r.SkipAllHeaders();
        int req = r.U16();
        var o = new Output(w, this);
        try
        {
            switch (req)
            {
                case 5: Eng.Begin(); BeganTran(w); break;
                case 7: Eng.Commit(); EndedTran(w, 9); break;
                case 8: Eng.Rollback(); EndedTran(w, 10); break;
                // A savepoint request (9) and a DTC address request (0) are accepted and do
                // nothing, where SQL Server would act on them. The isolation level, transaction
                // name and begin-new flag sent with requests are not read either.
                case 9: break;
                case 0: break;
                default: throw new SqlError(50000, "Unsupported transaction request " + req);
            }
        }
        catch (Exception e) { o.Error(e); }
        o.Finish(false);
    }
    public void BeganTran(TdsWriter w)
    {
        tranId = BitConverter.GetBytes(DateTime.Now.Ticks);
        w.EnvChangeBytes(8, tranId, Array.Empty<byte>());
    }
    public void EndedTran(TdsWriter w, int type) => w.EnvChangeBytes(type, Array.Empty<byte>(), tranId);
}

// Collects what the engine produces into TDS tokens (or, for INSERT ... EXEC, into rows).
class Output
{
    readonly TdsWriter w; readonly TdsSession sess;
    public int Depth;
    public List<object[]> Capture;
    bool error;
    public bool HadError => error;
    public Output(TdsWriter w, TdsSession s) { this.w = w; sess = s; }
    public void Result(List<Col> cols, List<object[]> rows, bool hasCount)
    {
        if (Capture != null) { Capture.AddRange(rows); return; }
        w.ColMetadata(cols);
        foreach (var row in rows)
        {
            w.U8(0xD1);
            for (int i = 0; i < cols.Count; i++) w.Value(cols[i], row[i]);
        }
        w.Done(Depth > 0 ? 0xFF : 0xFD, 0x01 | (hasCount ? 0x10 : 0), rows.Count, 0xC1);
    }
    public void Done(long count, bool hasCount) => w.Done(Depth > 0 ? 0xFF : 0xFD, 0x01 | (hasCount ? 0x10 : 0), count, 0xC5);
    public void Info(string msg) => w.Message(false, 0, 1, 0, msg, "", 1);
    public void Error(Exception e)
    {
        error = true;
        if (sess == null) Console.Error.WriteLine("error: " + e.Message);
        if (e is SqlError se) w.Message(true, se.Number, 1, se.Severity, se.Message, se.Proc, se.Line);
        else w.Message(true, 50000, 1, 16, e.Message, "", 1);
    }
    public void TranEvent(int type) { if (sess == null) return; if (type == 8) sess.BeganTran(w); else sess.EndedTran(w, type); }
    public void EnvDb(string db) => w.EnvChange(1, db, "");
    public void Finish(bool proc) => w.Done(proc ? 0xFE : 0xFD, error ? 2 : 0, 0);
}

class CancelledException : Exception { }

class SqlError : Exception
{
    public int Number, Severity = 16, Line = 1; public string Proc = ""; public bool Raised;
    public SqlError(int n, string m) : base(m) { Number = n; }
}
