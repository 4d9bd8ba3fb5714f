// GpBinary16 — message envelopes [magic, msgType, body] and the typed value codec used for their parameters.
// Message types: 0 = Init, 1 = InitResponse, 2 = OperationRequest, 3 = OperationResponse, 4 = Event,
// 6 = InternalOperationRequest, 7 = InternalOperationResponse, 8 = Message, 9 = RawMessage.
using System;
using System.Buffers.Binary;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Text;

namespace QuateRa.Protocol;

/// <summary>A typed array: one element type code for all items; custom elements ('c') share one custom code.</summary>
public sealed record TypedArray(byte ElemType, object[] Items, byte CustomCode = 0);
/// <summary>byte[n] with a custom element code.</summary>
public sealed record CustomValue(byte Code, byte[] Data);
/// <summary>A Dictionary with typed keys/values (<c>D</c> — key/value type codes + <c>short</c> count + K/V pairs).</summary>
public sealed class TypedDictionary
{
    /// <summary>
    /// A type code of 0x00 means each key or value carries its own type byte. Any other code is
    /// shared by every entry, appears once in the header, and is left out of each entry.
    /// </summary>
    public byte KeyType, ValueType;
    /// <summary>
    /// A list rather than a map, so entry order is kept and repeated keys survive a round trip. The
    /// 'h' reader instead keeps only the last value for a key.
    /// </summary>
    public readonly List<KeyValuePair<object, object?>> Entries = new();
}

public static class GpBinary16
{
    public const byte Magic = 0xF3;
    public const byte MsgInit = 0, MsgInitResponse = 1, MsgOperationRequest = 2, MsgOperationResponse = 3;
    public const byte MsgEvent = 4, MsgInternalOperationRequest = 6, MsgInternalOperationResponse = 7, MsgMessage = 8, MsgRawMessage = 9;
    public const byte EncryptedFlag = 0x80;  // msgType |= 128

    // ------ typed envelopes: each type's body is [code byte][params] ------
    /// Operation Request body: [opCode byte][params dict].
    public static OperationRequest ReadOperationRequest(ReadOnlySpan<byte> body)
    {
        // The readers take a body with the magic and type bytes already stripped. Object
        // initializer assignments run in textual order, so the code byte is consumed before the
        // parameter count.
        var r = new Reader(body);
        return new OperationRequest { Code = r.U8(), Params = r.Params() };
    }
    /// Operation Response body: code + returnCode:short + debug (Value) + params dict.
    public static OperationResponse ReadOperationResponse(ReadOnlySpan<byte> body)
    {
        var r = new Reader(body);
        // Debug is read as a full typed value; anything other than a string, such as a '*' null,
        // becomes null through the as cast. The field order mirrors OperationResponseBody.
        return new OperationResponse { Code = r.U8(), ReturnCode = r.I16(), Debug = r.Value() as string, Params = r.Params() };
    }
    /// Event body: code + params dict.
    public static EventData ReadEvent(ReadOnlySpan<byte> body)
    {
        var r = new Reader(body);
        return new EventData { Code = r.U8(), Params = r.Params() };
    }
    /// <summary>
    /// Builds a complete envelope: the magic byte, a type byte, then the same body layout that
    /// ReadOperationResponse parses. internalOp only changes the type byte, from 3 to 7.
    /// </summary>
    public static byte[] OperationResponseMessage(byte opCode, short returnCode, string? debug, IReadOnlyDictionary<byte, object?> p, bool internalOp = false)
    {
        var w = new Writer();
        w.U8(Magic);
        w.U8(internalOp ? MsgInternalOperationResponse : MsgOperationResponse);
        // A null debug is written as the single '*' byte. A string is written as 's', a short
        // UTF-8 byte length, then the bytes. Reading it back through Value() as string gives the
        // same null or text.
        w.U8(opCode); w.I16(returnCode); w.Value(debug); w.Params(p);
        return w.ToArray();
    }
    public static byte[] EventMessage(byte eventCode, IReadOnlyDictionary<byte, object?> p)
    {
        var w = new Writer();
        // Example: eventCode 5 with an empty parameter dictionary gives the five bytes F3 04 05 00
        // 00.
        w.U8(Magic); w.U8(MsgEvent); w.U8(eventCode); w.Params(p);
        return w.ToArray();
    }
    /// Operation Response BODY without the magic/msgType header.
    public static byte[] OperationResponseBody(byte opCode, short returnCode, string? debug, IReadOnlyDictionary<byte, object?> p)
    {
        // Same body as OperationResponseMessage without the two header bytes, for callers that
        // frame the message themselves.
        var w = new Writer();
        w.U8(opCode); w.I16(returnCode); w.Value(debug); w.Params(p);
        return w.ToArray();
    }

    /// <summary>
    /// Three bytes: the magic, type 1, and one trailing zero byte.
    /// </summary>
    public static byte[] InitResponse() => new byte[] { Magic, MsgInitResponse, 0 };

    // ------ Value codec ------
    public static string Describe(object? v, int depth = 0) => v == null ? "null" : v switch
    {
        string s => "\"" + s + "\"",
        byte[] b => $"byte[{b.Length}]",
        int[] n => "[" + string.Join(",", n) + "]",
        string[] a => "[" + string.Join(",", Array.ConvertAll(a, s => "\"" + s + "\"")) + "]",
        Hashtable h => depth > 2 ? $"{{…{h.Count}}}" : "{" + string.Join(", ", h.Cast<DictionaryEntry>().Select(e => Describe(e.Key, depth + 1) + ":" + Describe(e.Value, depth + 1))) + "}",
        TypedDictionary td => $"D[{td.Entries.Count}]",
        TypedArray ta => $"{(char)ta.ElemType}[{ta.Items.Length}]",
        object[] oa => "(" + string.Join(", ", Array.ConvertAll(oa, e => Describe(e, depth + 1))) + ")",
        CustomValue cv => $"custom'{(char)cv.Code}'[{cv.Data.Length}]",
        _ => v.ToString() ?? "?",
    };

    /// <summary>
    /// A cursor over a span: every read advances Pos past exactly the bytes it consumed, so calls
    /// must follow the wire order. Reading past the end throws from the span slice or from
    /// BinaryPrimitives.
    /// </summary>
    public ref struct Reader
    {
        readonly ReadOnlySpan<byte> _b;
        public int Pos;
        public Reader(ReadOnlySpan<byte> b, int pos = 0) { _b = b; Pos = pos; }
        public int Remaining => _b.Length - Pos;
        public byte U8() => _b[Pos++];
        /// <summary>
        /// Multi-byte numbers are big-endian; for example the bytes 01 02 read as 258.
        /// </summary>
        public short I16() { var v = BinaryPrimitives.ReadInt16BigEndian(_b.Slice(Pos)); Pos += 2; return v; }
        public int I32() { var v = BinaryPrimitives.ReadInt32BigEndian(_b.Slice(Pos)); Pos += 4; return v; }
        public long I64() { var v = BinaryPrimitives.ReadInt64BigEndian(_b.Slice(Pos)); Pos += 8; return v; }
        public float F32() { var v = BinaryPrimitives.ReadSingleBigEndian(_b.Slice(Pos)); Pos += 4; return v; }
        public double F64() { var v = BinaryPrimitives.ReadDoubleBigEndian(_b.Slice(Pos)); Pos += 8; return v; }
        public byte[] Bytes(int n) { var r = _b.Slice(Pos, n).ToArray(); Pos += n; return r; }
        /// <summary>
        /// The prefix is a signed short counting UTF-8 bytes, not characters. A negative length
        /// makes the slice throw.
        /// </summary>
        public string Str() { var n = I16(); var s = Encoding.UTF8.GetString(_b.Slice(Pos, n)); Pos += n; return s; }
        /// <summary>
        /// Reads the type byte first, then decodes the body that the byte selects.
        /// </summary>
        public object? Value() => Value(U8());
        public object? Value(byte t)
        {
            // Nested containers recurse through this method, so deep input fails with
            // InvalidDataException before the thread stack runs out.
            if (!RuntimeHelpers.TryEnsureSufficientExecutionStack())
                throw new InvalidDataException($"GpBinary16: value nested too deeply at {Pos}");
            return ValueOf(t);
        }
        /// <summary>
        /// Maps each letter type code to its body decoder. For 'o', any nonzero byte reads as true.
        /// An unknown code reports the offset of the type byte itself, hence Pos - 1.
        /// </summary>
        object? ValueOf(byte t) => (char)t switch
        {
            '*' => null,
            'b' => U8(),
            'o' => U8() != 0,
            'k' => I16(),
            'i' => I32(),
            'l' => I64(),
            'f' => F32(),
            'd' => F64(),
            's' => Str(),
            'x' => Bytes(I32()),
            'n' => IntArray(),
            'a' => StrArray(),
            'h' => ReadTable(),
            'D' => ReadTypedDictionary(),
            'z' => Array(I16()),
            'y' => ReadTypedArray(),
            'c' => new CustomValue(U8(), Bytes(I16())),
            _ => throw new InvalidDataException($"GpBinary16: unknown type 0x{t:x2} at {Pos - 1}"),
        };
        /// Checks a count read from the stream against the bytes left, given the smallest encoded size of one element.
        int Count(int n, int minSize)
        {
            // Dividing Remaining avoids overflowing n * minSize. Example: with 10 bytes left and
            // minSize 4, at most 2 elements fit, so a count of 3 is rejected before anything is
            // allocated.
            if (n < 0 || n > Remaining / minSize)
                throw new InvalidDataException($"GpBinary16: count {n} exceeds remaining {Remaining} bytes at {Pos}");
            return n;
        }
        /// <summary>
        /// Four bytes is the exact size of each int, so the check is tight here.
        /// </summary>
        int[] IntArray() { var n = Count(I32(), 4); var a = new int[n]; for (int i = 0; i < n; i++) a[i] = I32(); return a; }
        /// <summary>
        /// The smallest string is an empty one: just its two-byte length prefix.
        /// </summary>
        string[] StrArray() { var n = Count(I16(), 2); var a = new string[n]; for (int i = 0; i < n; i++) a[i] = Str(); return a; }
        Hashtable ReadTable()
        {
            // Each entry needs at least a key type byte and a value type byte, hence 2. Entries
            // with a null key are dropped, and a repeated key keeps the later value.
            var n = Count(I16(), 2); var h = new Hashtable(n);
            for (int i = 0; i < n; i++) { var k = Value(); var v = Value(); if (k != null) h[k] = v; }
            return h;
        }
        TypedDictionary ReadTypedDictionary()
        {
            // Wire order is the key type byte, the value type byte, then the short count. The
            // initializer assigns them in that order.
            var d = new TypedDictionary { KeyType = U8(), ValueType = U8() };
            for (int n = I16(), i = 0; i < n; i++)
            {
                var k = d.KeyType == 0x00 ? Value() : Value(d.KeyType);   // 0x00 = elements carry their own type code
                var v = d.ValueType == 0x00 ? Value() : Value(d.ValueType);
                // A null key is stored as it is; the ! only silences nullability analysis.
                d.Entries.Add(new KeyValuePair<object, object?>(k!, v));
            }
            return d;
        }
        /// <summary>
        /// Each element has at least its own type byte; a '*' null is exactly one byte.
        /// </summary>
        object[] Array(int n) { Count(n, 1); var a = new object[n]; for (int i = 0; i < n; i++) a[i] = Value()!; return a; }
        TypedArray ReadTypedArray()
        {
            // Count comes before the element type code, matching the order in which Writer emits
            // 'y'.
            var n = I16(); var et = U8();
            // A '*' element has no body and takes zero bytes, so a one-byte minimum would reject a
            // valid run of nulls.
            if (et != (byte)'*') Count(n, 1);
            if (et == (byte)'c')
            {
                // The custom element code appears once for the whole array. Each element is then a
                // short length followed by that many bytes.
                var elemCode = U8(); var a = new object[n];
                for (int i = 0; i < n; i++) a[i] = new CustomValue(elemCode, Bytes(I16()));
                return new TypedArray(et, a, elemCode);
            }
            var items = new object[n];
            // Passing et makes each element a bare body without its own type byte.
            for (int i = 0; i < n; i++) items[i] = Value(et)!;
            return new TypedArray(et, items);
        }
        /// <summary>ParameterDictionary read: [short count][key byte][value:value]…</summary>
        public Dictionary<byte, object?> Params()
        {
            // Each parameter takes at least a key byte plus a value type byte.
            int n = Count(I16(), 2); var d = new Dictionary<byte, object?>(n);
            // A repeated key overwrites the earlier value.
            for (int i = 0; i < n; i++) { byte k = U8(); d[k] = Value(); }
            return d;
        }
    }

    public sealed class OperationRequest
    {
        public byte Code;
        public Dictionary<byte, object?> Params = new();
        public int PayloadBytes;
    }
    public sealed class OperationResponse
    {
        public byte Code;
        public short ReturnCode;
        public string? Debug;
        public Dictionary<byte, object?> Params = new();
    }
    public sealed class EventData
    {
        public byte Code;
        public Dictionary<byte, object?> Params = new();
    }

    /// <summary>Growable write buffer, shared by every outgoing envelope.</summary>
    public sealed class Writer
    {
        byte[] _b = new byte[512];
        public int Length;
        public Writer(int cap = 512) => _b = new byte[cap];
        /// <summary>
        /// Growth takes the larger of doubling and the exact need. Example: capacity 512, Length
        /// 500, a 20-byte write grows the buffer to 1024.
        /// </summary>
        void Ensure(int n) { if (Length + n > _b.Length) Array.Resize(ref _b, Math.Max(_b.Length * 2, Length + n)); }
        public void U8(byte v) { Ensure(1); _b[Length++] = v; }
        public void I16(short v) { Ensure(2); BinaryPrimitives.WriteInt16BigEndian(_b.AsSpan(Length), v); Length += 2; }
        public void I32(int v) { Ensure(4); BinaryPrimitives.WriteInt32BigEndian(_b.AsSpan(Length), v); Length += 4; }
        public void I64(long v) { Ensure(8); BinaryPrimitives.WriteInt64BigEndian(_b.AsSpan(Length), v); Length += 8; }
        public void F32(float v) { Ensure(4); BinaryPrimitives.WriteSingleBigEndian(_b.AsSpan(Length), v); Length += 4; }
        public void F64(double v) { Ensure(8); BinaryPrimitives.WriteDoubleBigEndian(_b.AsSpan(Length), v); Length += 8; }
        public void Raw(ReadOnlySpan<byte> s) { Ensure(s.Length); s.CopyTo(_b.AsSpan(Length)); Length += s.Length; }
        /// <summary>
        /// The prefix is the UTF-8 byte count, so "é" gets a length of 2, not 1.
        /// </summary>
        public void Str(string s) { var n = Encoding.UTF8.GetByteCount(s); I16((short)n); Ensure(n); Encoding.UTF8.GetBytes(s, _b.AsSpan(Length)); Length += n; }
        /// <summary>
        /// ToArray copies the written bytes. Span is a view of the live buffer, and any write that
        /// resizes it leaves an earlier Span pointing at the old array.
        /// </summary>
        public byte[] ToArray() => _b.AsSpan(0, Length).ToArray();
        public ReadOnlySpan<byte> Span => _b.AsSpan(0, Length);

        /// <summary>Typed value. object[] is emitted as a plain 'z' tuple; a TypedArray re-emits its original element type code + body.
        /// Hashtable and the Dictionary shapes are all written as 'h'.</summary>
        public void Value(object? v)
        {
            // Case order matters. Array covariance makes a string[] also an object[], so the
            // string[] case must stay ahead of object[] or it would be written as a 'z' tuple.
            switch (v)
            {
                case null:        U8((byte)'*'); break;
                case byte b:      U8((byte)'b'); U8(b); break;
                case bool o:      U8((byte)'o'); U8(o ? (byte)1 : (byte)0); break;
                case short k:     U8((byte)'k'); I16(k); break;
                case int i:       U8((byte)'i'); I32(i); break;
                case long l:      U8((byte)'l'); I64(l); break;
                case float f:     U8((byte)'f'); F32(f); break;
                case double d:    U8((byte)'d'); F64(d); break;
                case string s:    U8((byte)'s'); Str(s); break;
                case byte[] bb:   U8((byte)'x'); I32(bb.Length); Raw(bb); break;
                case int[] n:     U8((byte)'n'); I32(n.Length); foreach (var e in n) I32(e); break;
                case string[] a:  U8((byte)'a'); I16((short)a.Length); foreach (var e in a) Str(e); break;
                // Entries are written in the Hashtable's own enumeration order, each key and value
                // with its own type byte.
                case Hashtable h: U8((byte)'h'); I16((short)h.Count); foreach (DictionaryEntry e in h) { Value(e.Key); Value(e.Value); } break;
                case TypedDictionary td:  // key/value type codes pass through, 1.8 ones as their 1.6 letters
                {
                    // Both codes are normalised first, so the header and the checks inside
                    // ValueBody use the same letters.
                    byte kt = Code16(td.KeyType), vt = Code16(td.ValueType);
                    U8((byte)'D'); U8(kt); U8(vt); I16((short)td.Entries.Count);
                    foreach (var e in td.Entries)
                    {
                        // For a zero code each key or value is written with its own type byte.
                        // Otherwise it is a bare body, checked against the shared code.
                        if (kt == 0x00) Value(e.Key); else ValueBody(e.Key, kt);
                        if (vt == 0x00) Value(e.Value); else ValueBody(e.Value, vt);
                    }
                    break;
                }
                case TypedArray ta:        // re-emit with the original element type code, a 1.8 one as its 1.6 letter
                {
                    byte et = Code16(ta.ElemType);
                    U8((byte)'y'); I16((short)ta.Items.Length); U8(et);
                    // Only the shared custom code is written once. Each item must be a
                    // CustomValue, or the foreach cast throws InvalidCastException.
                    if (et == (byte)'c') { U8(ta.CustomCode); foreach (CustomValue e in ta.Items) { I16((short)e.Data.Length); Raw(e.Data); } }
                    else foreach (var e in ta.Items) ValueBody(e, et);
                    break;
                }
                case object[] oa:          // plain tuple, type 'z'
                    // Each tuple element keeps its own type byte, so mixed types are allowed.
                    U8((byte)'z'); I16((short)oa.Length); foreach (var e in oa) Value(e);
                    break;
                case CustomValue cv:       // standalone custom value — custom'x'[short][bytes]
                    U8((byte)'c'); U8(cv.Code); I16((short)cv.Data.Length); Raw(cv.Data);
                    break;
                // All three Dictionary shapes go out as 'h', so they read back as a Hashtable.
                // Boxed byte keys are written as 'b' and int keys as 'i'.
                case Dictionary<byte, object?> p:   // byte-keyed dict, type 'h'
                    U8((byte)'h'); I16((short)p.Count);
                    foreach (var e in p) { Value(e.Key); Value(e.Value); }
                    break;
                case Dictionary<int, object?> di:   // int-keyed dict, type 'h'
                    U8((byte)'h'); I16((short)di.Count);
                    foreach (var e in di) { Value(e.Key); Value(e.Value); }
                    break;
                case Dictionary<object, object?> dl:   // loosely-typed dict, type 'h'
                    U8((byte)'h'); I16((short)dl.Count);
                    foreach (var e in dl) { Value(e.Key); Value(e.Value); }
                    break;
                // Any type not matched above, such as uint or a List, throws instead of being
                // written.
                default: throw new NotSupportedException($"GpBinary16: cannot serialize {v.GetType()}");
            }
        }
        /// A 1.8 type code of a typed array or dictionary read from a 1.8 client as its 1.6 letter; 1.6 letters stay.
        static byte Code16(byte t) => t switch
        {
            8 => (byte)'*', 2 => (byte)'o', 3 => (byte)'b', 4 => (byte)'k', 9 => (byte)'i', 10 => (byte)'l',
            5 => (byte)'f', 6 => (byte)'d', 7 => (byte)'s', 21 => (byte)'h', 23 => (byte)'z', _ => t,
        };
        /// Writes a bare value body for a TypedArray/TypedDictionary key or value typed v as t (no type byte).
        void ValueBody(object? v, byte t)
        {
            // Writes the full typed value, then checks and removes its leading type byte. Example:
            // short 5 with t = 'k' writes 6B 00 05; the 6B matches, the body shifts to 00 05, and
            // Length drops by one.
            int start = Length;
            Value(v);                       // writes the element's own type byte + body…
            if (_b[start] != t) throw new InvalidDataException($"GpBinary16: element type {(char)_b[start]} does not match array type {(char)t}");
            // Buffer.BlockCopy handles overlapping source and destination within one array, so
            // shifting left by one byte in place is sound.
            Buffer.BlockCopy(_b, start + 1, _b, start, Length - start - 1);   // …drop it: a typed collection carries it once for the whole collection
            Length--;
        }
        public void Params(IReadOnlyDictionary<byte, object?> p)
        {
            // The layout is a short count, then a key byte and a typed value for each entry,
            // matching Reader.Params.
            I16((short)p.Count);
            foreach (var e in p) { U8(e.Key); Value(e.Value); }
        }
    }
}
