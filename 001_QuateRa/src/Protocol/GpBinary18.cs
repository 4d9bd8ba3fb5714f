/*
 * Encodes and decodes the binary value format carried in operation requests, responses and events,
 * where each value is a type byte followed by a body. Zero values, small integers, zig-zag varints
 * and nested collections each have compact forms. Reader is a ref struct that walks a span with a
 * moving Pos, dispatching on each type byte through Value and recursing into collections. Writer
 * appends into a growable array and mirrors that dispatch; ValueBody writes elements of typed
 * arrays and dictionaries without their type byte. The message builders call Writer in a fixed
 * order: magic byte, message type, code, then fields and the parameter table.
 */
using System.Buffers.Binary;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Text;

namespace QuateRa.Protocol;

// Binary value codec (protocol 18) and message builders.
//
// The object model is:
//   null / bool / byte / short / int / long / float / double / string
//   byte[]
//   string[] / int[]                      typed arrays
//   object[]                              inferred arrays (round-trip)
//   Hashtable                             inferred dictionaries (round-trip)
//   CustomValue(code, bytes)              any custom type incl. slim codes
//   TypedDictionary(keyCode,valCode,len)  typed dictionary round-trip
//   TypedArray(code, items, dims)         typed array round-trip
public static class GpBinary18
{
    private const byte TUnknown = 0, TBoolean = 2, TByte = 3, TShort = 4, TFloat = 5,
        TDouble = 6, TString = 7, TNull = 8, TCompressedInt = 9, TCompressedLong = 10,
        TInt1 = 11, TInt1_ = 12, TInt2 = 13, TInt2_ = 14, TL1 = 15, TL1_ = 16,
        TL2 = 17, TL2_ = 18, TCustom = 19, TDictionary = 20, THashtable = 21,
        TObjectArray = 23, TOperationRequest = 24, TOperationResponse = 25,
        TEventData = 26, TBooleanFalse = 27, TBooleanTrue = 28, TShortZero = 29,
        TIntZero = 30, TLongZero = 31, TFloatZero = 32, TDoubleZero = 33,
        TByteZero = 34, TArray = 64, TByteArray = 67, TCustomSlim = 128;

    // ---------------- deserialize ----------------
    public ref struct Reader
    {
        private readonly ReadOnlySpan<byte> _b;
        /// <summary>
        /// Every read advances Pos, so callers can start mid-buffer through the constructor and see
        /// where parsing stopped.
        /// </summary>
        public int Pos;
        public Reader(ReadOnlySpan<byte> b, int pos = 0) { _b = b; Pos = pos; }

        /// <summary>
        /// Reading past the end throws from the span indexer, so truncated input fails instead of
        /// yielding values.
        /// </summary>
        public byte U8() => _b[Pos++];

        // Variable-length unsigned integer, 7 bits per byte, low group first.
        public uint VarUInt()
        {
            // Example: bytes 0xAC 0x02 give 0x2C | (0x02 << 7) = 44 + 256 = 300.
            uint r = 0; int s = 0;
            while (true)
            {
                byte b = U8();
                r |= (uint)(b & 0x7F) << s;
                if ((b & 0x80) == 0) break;
                s += 7;
            }
            return r;
        }
        public ulong VarULong()
        {
            ulong r = 0; int s = 0;
            while (true)
            {
                byte b = U8();
                r |= (ulong)(b & 0x7F) << s;
                if ((b & 0x80) == 0) break;
                s += 7;
            }
            return r;
        }
        // Element or byte count; never more than the bytes left in the buffer.
        private int Count()
        {
            // Bounding counts by the remaining input keeps allocations such as new Hashtable(n) or
            // new object[n] proportional to the buffer; a count of 1,000,000 with 10 bytes left
            // throws before any allocation.
            uint n = VarUInt();
            int left = _b.Length - Pos;
            if (n > (uint)left) throw new InvalidDataException($"GpBinary18: count {n} exceeds remaining {left} bytes at {Pos}");
            return (int)n;
        }

        /// <summary>
        /// Zig-zag decoding maps even values to non-negative and odd values to negative: u=4 gives
        /// 2, u=3 gives 1 ^ -1 = -2.
        /// </summary>
        public int ZigInt() { uint u = VarUInt(); return (int)(u >> 1) ^ -((int)u & 1); }
        public long ZigLong() { ulong u = VarULong(); return (long)(u >> 1) ^ -((long)u & 1); }

        /// <summary>
        /// Fixed-width fields are big-endian; slicing from Pos throws if too few bytes remain.
        /// </summary>
        public short I16() { short v = BinaryPrimitives.ReadInt16BigEndian(_b[Pos..]); Pos += 2; return v; }
        public float F32() { float v = BinaryPrimitives.ReadSingleBigEndian(_b[Pos..]); Pos += 4; return v; }
        public double F64() { double v = BinaryPrimitives.ReadDoubleBigEndian(_b[Pos..]); Pos += 8; return v; }

        /// <summary>
        /// The slice is copied, so the result outlives the input span.
        /// </summary>
        public byte[] Bytes(int n) { var r = _b.Slice(Pos, n).ToArray(); Pos += n; return r; }
        public string Str() { int n = Count(); string s = Encoding.UTF8.GetString(_b.Slice(Pos, n)); Pos += n; return s; }

        public object? Value() => Value(U8());

        /// <summary>
        /// Arms are tested in order, so explicit codes such as TByteArray (67) win over the &gt;=
        /// 64 typed-array range. The &gt;= 128 arm must precede &gt;= 64: 0x85 becomes CustomValue
        /// code 5, while 64 to 127 are typed arrays. TInt2 casts through ushort so 0xFFFF reads as
        /// 65535, not -1, and TInt1_ with byte 5 yields -5.
        /// </summary>
        public object? Value(byte t) => t switch
        {
            TNull => null,
            TBoolean => U8() != 0,
            TBooleanFalse => false,
            TBooleanTrue => true,
            TByte => U8(),
            TByteZero => (byte)0,
            TShort => I16(),
            TShortZero => (short)0,
            TFloat => F32(),
            TFloatZero => 0f,
            TDouble => F64(),
            TDoubleZero => 0d,
            TString => Str(),
            TCompressedInt => ZigInt(),
            TIntZero => 0,
            TInt1 => (int)U8(),
            TInt1_ => -(int)U8(),
            TInt2 => (int)(ushort)I16(),
            TInt2_ => -(int)(ushort)I16(),
            TCompressedLong => ZigLong(),
            TLongZero => 0L,
            TL1 => (long)U8(),
            TL1_ => -(long)U8(),
            TL2 => (long)(ushort)I16(),
            TL2_ => -(long)(ushort)I16(),
            TByteArray => Bytes(Count()),
            THashtable => ReadHashtable(),
            TDictionary => ReadDictionary(),
            TObjectArray => ReadObjectArray(),
            TCustom => new CustomValue(U8(), Bytes(Count())),
            >= 128 => new CustomValue((byte)(t & 0x7F), Bytes(Count())),
            >= 64 => ReadTypedArray(t),
            _ => throw new InvalidDataException($"GpBinary18: unknown type {t} at {Pos - 1}")
        };

        private Hashtable ReadHashtable()
        {
            // Deeply nested input throws InsufficientExecutionStackException here instead of
            // overflowing the stack through the Value recursion.
            RuntimeHelpers.EnsureSufficientExecutionStack();
            int n = Count();
            var h = new Hashtable(n);
            for (int i = 0; i < n; i++)
            {
                object? k = Value();
                object? v = Value();
                // A repeated key overwrites the earlier value.
                if (k != null) h[k] = v;   // null keys are dropped
            }
            return h;
        }

        private object? ReadDictionary()
        {
            RuntimeHelpers.EnsureSufficientExecutionStack();
            byte keyType = U8();
            byte valType = U8();
            int n = Count();
            var d = new TypedDictionary { KeyType = keyType, ValueType = valType };
            for (int i = 0; i < n; i++)
            {
                // A declared type of 0 means each key or value carries its own type byte; any
                // other code means only the body follows.
                object? k = keyType == TUnknown ? Value() : Value(keyType);
                object? v = valType == TUnknown ? Value() : Value(valType);
                // Entries are kept as a list, so order and duplicate keys survive a round trip.
                d.Entries.Add(new(k, v));
            }
            return d;
        }

        private object?[] ReadObjectArray()
        {
            RuntimeHelpers.EnsureSufficientExecutionStack();
            int n = Count();
            var a = new object?[n];
            for (int i = 0; i < n; i++) a[i] = Value();
            return a;
        }

        private object? ReadTypedArray(byte t)
        {
            RuntimeHelpers.EnsureSufficientExecutionStack();
            int n = Count();
            // Clearing the array bit gives the element code: 71 (64 | 7) becomes 7, a string
            // array.
            byte ty = (byte)(t & ~TArray);
            switch (ty)
            {
                case TString:
                {
                    var a = new string[n];
                    for (int i = 0; i < n; i++) a[i] = Str();
                    return a;
                }
                case TCompressedInt:
                {
                    var a = new int[n];
                    for (int i = 0; i < n; i++) a[i] = ZigInt();
                    return a;
                }
                default:
                {
                    var items = new object?[n];
                    // Other element types are read as bare bodies of type ty, with no per-element
                    // type byte.
                    for (int i = 0; i < n; i++) items[i] = Value(ty);
                    return new TypedArray(ty, items, 0);
                }
            }
        }

        // Operation arguments: byte count, then {byte key, value}.
        public Dictionary<byte, object?> Params()
        {
            // The count is a single byte, so at most 255 parameters; a repeated key keeps the last
            // value.
            int count = U8();
            var d = new Dictionary<byte, object?>(count);
            for (int i = 0; i < count; i++)
            {
                byte key = U8();
                d[key] = Value();
            }
            return d;
        }
    }

    // ---------------- serialize ----------------
    public sealed class Writer
    {
        private byte[] _b = new byte[256];
        public int Length;

        private void Ensure(int n)
        {
            // Growth doubles the buffer or jumps to the exact need, whichever is larger: Length
            // 250 needing 300 more on a 256-byte buffer grows to max(512, 550) = 550.
            if (Length + n > _b.Length) Array.Resize(ref _b, Math.Max(_b.Length * 2, Length + n));
        }
        public void U8(byte v) { Ensure(1); _b[Length++] = v; }
        public void Raw(ReadOnlySpan<byte> s) { Ensure(s.Length); s.CopyTo(_b.AsSpan(Length)); Length += s.Length; }

        // Variable-length unsigned integer, 7 bits per byte, low group first.
        public void VarUInt(uint v)
        {
            // Example: 300 is written as 0xAC 0x02, the inverse of Reader.VarUInt.
            while (v >= 0x80) { U8((byte)(v | 0x80)); v >>= 7; }
            U8((byte)v);
        }
        public void I16(short v) { Ensure(2); BinaryPrimitives.WriteInt16BigEndian(_b.AsSpan(Length), v); Length += 2; }

        public void Str(string s)
        {
            // The UTF-8 byte count, not the char count, is written as the length, and space is
            // ensured before encoding straight into the buffer.
            int n = Encoding.UTF8.GetByteCount(s);
            VarUInt((uint)n);
            Ensure(n);
            Encoding.UTF8.GetBytes(s, _b.AsSpan(Length));
            Length += n;
        }

        /// <summary>
        /// Only the used Length is copied; the spare capacity is left behind.
        /// </summary>
        public byte[] ToArray() => _b.AsSpan(0, Length).ToArray();

        // Single value; ints and longs are zig-zag encoded.
        public void Value(object? v)
        {
            switch (v)
            {
                case null: U8(TNull); break;
                case bool b: U8(b ? TBooleanTrue : TBooleanFalse); break;
                // Zero values use a dedicated type byte with no body, so they take one byte.
                case byte b: if (b == 0) U8(TByteZero); else { U8(TByte); U8(b); } break;
                case short s: if (s == 0) U8(TShortZero); else { U8(TShort); I16(s); } break;
                case int i:
                {
                    if (i == 0) { U8(TIntZero); break; }
                    U8(TCompressedInt);
                    // Zig-zag encoding matches Reader.ZigInt: -1 becomes 1, 1 becomes 2, -2
                    // becomes 3.
                    VarUInt((uint)((i << 1) ^ (i >> 31)));
                    break;
                }
                case long l:
                {
                    if (l == 0) { U8(TLongZero); break; }
                    U8(TCompressedLong);
                    // The long varint is written inline with the same 7-bit grouping as VarUInt.
                    ulong u = (ulong)((l << 1) ^ (l >> 63));
                    while (u >= 0x80) { U8((byte)(u | 0x80)); u >>= 7; }
                    U8((byte)u);
                    break;
                }
                // The test f == 0f is also true for -0f, so negative zero is written as the zero
                // form and reads back as +0.
                case float f: if (f == 0f) U8(TFloatZero); else { U8(TFloat); Ensure(4); BinaryPrimitives.WriteSingleBigEndian(_b.AsSpan(Length), f); Length += 4; } break;
                case double d: if (d == 0d) U8(TDoubleZero); else { U8(TDouble); Ensure(8); BinaryPrimitives.WriteDoubleBigEndian(_b.AsSpan(Length), d); Length += 8; } break;
                case string s: U8(TString); Str(s); break;
                case byte[] b: U8(TByteArray); VarUInt((uint)b.Length); Raw(b); break;
                // string[] must be matched before object[] because array covariance makes a
                // string[] also an object[].
                case string[] arr:
                    U8(TString | TArray);
                    VarUInt((uint)arr.Length);
                    foreach (var s in arr) Str(s);
                    break;
                case int[] arr:
                    U8(TCompressedInt | TArray);
                    VarUInt((uint)arr.Length);
                    foreach (var i in arr) VarUInt((uint)((i << 1) ^ (i >> 31)));
                    break;
                case Hashtable h:
                    U8(THashtable);
                    VarUInt((uint)h.Count);
                    // Entries are written in the Hashtable's own enumeration order, which is not
                    // guaranteed to be stable.
                    foreach (DictionaryEntry e in h) { Value(e.Key); Value(e.Value); }
                    break;
                case object[] arr:
                    U8(TObjectArray);
                    VarUInt((uint)arr.Length);
                    foreach (var o in arr) Value(o);
                    break;
                case CustomValue c:
                    U8(TCustom);
                    U8(c.Code);
                    VarUInt((uint)c.Data.Length);
                    Raw(c.Data);
                    break;
                case TypedArray ta:
                {
                    // Arrays read in 1.8 carry 1.8 codes; those read in 1.6, and the servers' own, carry 1.6 letters.
                    byte et = Code18(ta.ElemType);
                    // The typed-array header is the element code with the array bit set, then the
                    // element count.
                    U8((byte)(et | TArray));
                    VarUInt((uint)ta.Items.Length);
                    foreach (var e in ta.Items) ValueBody(e, et);
                    break;
                }
                case TypedDictionary td:
                {
                    // As ReadDictionary reads it: a code of 0 gives each key or value its own type byte.
                    byte kt = Code18(td.KeyType), vt = Code18(td.ValueType);
                    // The layout matches ReadDictionary: marker, key code, value code, entry
                    // count, entries.
                    U8(TDictionary);
                    U8(kt);
                    U8(vt);
                    VarUInt((uint)td.Entries.Count);
                    foreach (var (k, e) in td.Entries)
                    {
                        if (kt == TUnknown) Value(k); else ValueBody(k, kt);
                        if (vt == TUnknown) Value(e); else ValueBody(e, vt);
                    }
                    break;
                }
                default:
                    // v is non-null here because null is matched by the first case.
                    throw new NotSupportedException($"GpBinary18: cannot serialize {v.GetType()}");
            }
        }

        // A 1.6 type letter of a typed array or dictionary as its 1.8 code; 1.8 codes stay ('D' too: 68 is also 1.8's short[]).
        private static byte Code18(byte t) => (char)t switch
        {
            '*' => TNull, 'o' => TBoolean, 'b' => TByte, 'k' => TShort, 'i' => TCompressedInt, 'l' => TCompressedLong,
            'f' => TFloat, 'd' => TDouble, 's' => TString, 'h' => THashtable, 'z' => TObjectArray, 'c' => TCustom, _ => t,
        };

        // One typed-array element, or a typed dictionary's key or value: its body without the type byte, in full where Value would write a zero form.
        private void ValueBody(object? v, byte t)
        {
            // Typed-array readers expect a body for every element, so zero forms cannot be used. A
            // zero int or long is written as the single varint byte 0, the zig-zag form of 0, and
            // booleans become a 1 or 0 body byte.
            switch (t)
            {
                case TBoolean: U8(v is true ? (byte)1 : (byte)0); break;
                case TByte: U8(Convert.ToByte(v)); break;
                case TShort: I16(Convert.ToInt16(v)); break;
                case TFloat: Ensure(4); BinaryPrimitives.WriteSingleBigEndian(_b.AsSpan(Length), Convert.ToSingle(v)); Length += 4; break;
                case TDouble: Ensure(8); BinaryPrimitives.WriteDoubleBigEndian(_b.AsSpan(Length), Convert.ToDouble(v)); Length += 8; break;
                case TCompressedLong when Convert.ToInt64(v) == 0: U8(0); break;
                case TCompressedInt when Convert.ToInt32(v) == 0: U8(0); break;
                default:
                    // The default path writes the full value and checks that its type byte equals
                    // t, so a string inside an int array throws. It then shifts the body left one
                    // byte to drop the type byte: "ab" as 07 02 61 62 becomes 02 61 62.
                    int start = Length;
                    Value(v);
                    if (_b[start] != t) throw new InvalidDataException($"GpBinary18: element type {_b[start]} does not match array type {t}");
                    Buffer.BlockCopy(_b, start + 1, _b, start, Length - start - 1);
                    Length--;
                    break;
            }
        }

        public void Params(IReadOnlyDictionary<byte, object?> p)
        {
            // The count is written as one byte, matching the single-byte count that Reader.Params
            // reads.
            U8((byte)p.Count);
            foreach (var kv in p) { U8(kv.Key); Value(kv.Value); }
        }
    }

    // ---------------- messages ----------------
    public static GpBinary16.OperationRequest ReadOperationRequest(ReadOnlySpan<byte> body)
    {
        // The body is read from offset zero: the first byte is the operation code and the
        // parameter table follows.
        var r = new Reader(body);
        return new GpBinary16.OperationRequest { Code = r.U8(), Params = r.Params() };
    }

    // response = [243][type][opcode][short return][debug][params]; type 3 =
    // OperationResponse, type 7 = internal operation response.
    public static byte[] OperationResponseMessage(byte opCode, short returnCode, string? debug,
        IReadOnlyDictionary<byte, object?> p, bool internalOp = false)
    {
        var w = new Writer();
        w.U8(GpBinary16.Magic);
        w.U8(internalOp ? GpBinary16.MsgInternalOperationResponse : GpBinary16.MsgOperationResponse);
        w.U8(opCode);
        w.I16(returnCode);
        // Debug goes through Value, so null writes TNull and text writes TString with its length.
        w.Value(debug);
        w.Params(p);
        return w.ToArray();
    }

    // EventData = [243][type 4][evcode][params].
    public static byte[] EventMessage(byte eventCode, IReadOnlyDictionary<byte, object?> p)
    {
        // The event layout has no return code or debug field, only the event code and parameters.
        var w = new Writer();
        w.U8(GpBinary16.Magic);
        w.U8(GpBinary16.MsgEvent);
        w.U8(eventCode);
        w.Params(p);
        return w.ToArray();
    }
}
