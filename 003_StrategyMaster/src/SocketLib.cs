/*
 * Converts the message structs declared below to and from byte arrays in two ways: a fixed-layout
 * copy through unmanaged memory, and a BinaryFormatter stream whose readback goes through
 * StructBinder. Every struct uses sequential layout with Pack = 1 and Unicode characters. So each
 * marshaled size is the plain sum of its fields, at two bytes per character, and the field order
 * fixes every byte offset. StructToBytes pairs with BytesToStruct, and StructToBytesCLR pairs with
 * BytesToStructCLR; the two encodings differ, so one pair cannot read the other's output. Each
 * converter returns null instead of throwing once its try block is entered.
 */
using System;
using System.IO;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;
using System.Runtime.Serialization.Formatters.Binary;

namespace StrategyMaster {
    /// <summary>
    /// Holds no state between calls, and every unmanaged block a call allocates is freed before
    /// that call returns.
    /// </summary>
    public static class SocketLib {
        /// <summary>
        /// 将一个object对象序列化，返回一个byte[]
        /// </summary>
        /// <param name="s">能序列化的对象</param>
        public static byte[] StructToBytes(object s) {
            // Marshal.SizeOf measures the layout given by the marshaling attributes, not the
            // managed object, so a LoginStruct gives 512. This call and AllocHGlobal sit outside
            // the try, so an argument with no marshalable layout throws here instead of yielding
            // null.
            int size = Marshal.SizeOf(s);
            IntPtr structPtr = Marshal.AllocHGlobal(size);
            try {
                // fDeleteOld is false because the block was just allocated and holds no earlier
                // structure whose contents would need releasing.
                Marshal.StructureToPtr(s, structPtr, false);
                byte[] bytes = new byte[size];
                // Copies the whole marshaled image, so the array length always equals size, for
                // example 612 bytes for an AddressStruct.
                Marshal.Copy(structPtr, bytes, 0, size);
                return bytes;
            } catch (Exception) {
                // Any marshaling failure comes back as null with its cause dropped, so callers see
                // only that no bytes were produced.
                return null;
            } finally {
                // Runs on success and failure alike, so the unmanaged block never outlives the
                // call.
                Marshal.FreeHGlobal(structPtr);
            }
        }

        /// <summary>
        /// 将一个序列化后的byte[]数组还原，使用案例:Users user = (Users)SocketLib.BytesToStruct(t.Buffer, typeof(Users));
        /// </summary>
        public static object BytesToStruct(byte[] bytes, Type type) {
            // The size comes from the target type, not from the array, so only the first size
            // bytes are read. A 1000-byte SHEADER.Buffer decoded as LoginStruct uses its first 512
            // bytes and ignores the rest.
            int size = Marshal.SizeOf(type);
            IntPtr buffer = Marshal.AllocHGlobal(size);
            try {
                // A null array, or one shorter than size, makes Copy throw, and the method returns
                // null. For example, a 100-byte array cannot yield a 236-byte CT_SYMBOLSTRUCT.
                Marshal.Copy(bytes, 0, buffer, size);
                // The result is a boxed struct that callers cast as in the summary example. A null
                // result must be checked before that cast, because unboxing null to a struct type
                // throws NullReferenceException.
                return Marshal.PtrToStructure(buffer, type);
            } catch (Exception) {
                return null;
            } finally {
                Marshal.FreeHGlobal(buffer);
            }
        }

        /// <summary>
        /// Reads the stream written by StructToBytesCLR, not the fixed image from StructToBytes.
        /// Any failure, including a type refused by StructBinder, is returned as null.
        /// </summary>
        public static object BytesToStructCLR(byte[] bytes) {
            try {
                // Setting Binder makes every type name read from the stream resolve through
                // StructBinder.BindToType instead of the default lookup.
                BinaryFormatter serializer = new BinaryFormatter { Binder = new StructBinder() };
                MemoryStream stream = new MemoryStream(bytes);
                return serializer.Deserialize(stream);
            } catch (Exception) {
                return null;
            }
        }

        /// <summary>
        /// Produces BinaryFormatter output, whose length depends on type names and field contents
        /// rather than on SizeOf, so it is not the fixed-size image StructToBytes makes.
        /// </summary>
        public static byte[] StructToBytesCLR(object s) {
            // SizeOf runs outside the try, so a value with no marshalable layout throws here
            // instead of returning null. The computed size is only written to the console.
            int size = Marshal.SizeOf(s);
            Console.WriteLine(size);
            try {
                BinaryFormatter serializer = new BinaryFormatter();
                MemoryStream stream = new MemoryStream();
                // The [Serializable] attribute on each struct below is what lets Serialize accept
                // it. A type without that attribute throws SerializationException, which the catch
                // turns into null.
                serializer.Serialize(stream, s);
                return stream.ToArray();
            } catch (Exception) {
                return null;
            }

        }

        /// <summary>
        /// 只還原本程式庫的結構與列舉，不依收到的位元組建立其他型別
        /// </summary>
        sealed class StructBinder : SerializationBinder {
            /// <summary>
            /// Called for type names read from the stream. assemblyName is ignored, so the result
            /// depends only on the full type name.
            /// </summary>
            public override Type BindToType(string assemblyName, string typeName) {
                // Assembly.GetType returns null rather than throwing for a name that this assembly
                // does not define.
                Type type = typeof(SocketLib).Assembly.GetType(typeName);
                // A class defined in this assembly is found but still refused because it is not a
                // value type. The exception aborts Deserialize, and BytesToStructCLR then returns
                // null.
                if (type == null || !type.IsValueType) {
                    throw new SerializationException("not a struct of StrategyMaster: " + typeName);
                }
                return type;
            }
        }
    }



    /// <summary>
    /// Nine groups, each made of two 16-element char arrays followed by two UInt16 values. Each
    /// char marshals as 2 bytes, so one group is 32 + 32 + 2 + 2 = 68 bytes, and the struct is 9 ×
    /// 68 = 612 bytes.
    /// </summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode, Pack = 1)]
    public struct AddressStruct {
        /// <summary>
        /// ByValArray stores the 16 elements inline instead of a pointer, which keeps the whole
        /// struct one flat byte image.
        /// </summary>
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] AA1;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] AA2;
        /// <summary>
        /// U2 matches UInt16, so each such field takes exactly 2 bytes. With Pack = 1 it starts
        /// right after the preceding array, with no padding.
        /// </summary>
        [MarshalAs(UnmanagedType.U2)]
        public UInt16 AP1;
        [MarshalAs(UnmanagedType.U2)]
        public UInt16 AP2;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] DA1;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] DA2;
        [MarshalAs(UnmanagedType.U2)]
        public UInt16 DP1;
        [MarshalAs(UnmanagedType.U2)]
        public UInt16 DP2;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] IA1;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] IA2;
        [MarshalAs(UnmanagedType.U2)]
        public UInt16 IP1;
        [MarshalAs(UnmanagedType.U2)]
        public UInt16 IP2;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] LA1;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] LA2;
        [MarshalAs(UnmanagedType.U2)]
        public UInt16 LP1;
        [MarshalAs(UnmanagedType.U2)]
        public UInt16 LP2;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] MA1;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] MA2;
        [MarshalAs(UnmanagedType.U2)]
        public UInt16 MP1;
        [MarshalAs(UnmanagedType.U2)]
        public UInt16 MP2;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] QA1;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] QA2;
        [MarshalAs(UnmanagedType.U2)]
        public UInt16 QP1;
        [MarshalAs(UnmanagedType.U2)]
        public UInt16 QP2;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] SA1;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] SA2;
        [MarshalAs(UnmanagedType.U2)]
        public UInt16 SP1;
        [MarshalAs(UnmanagedType.U2)]
        public UInt16 SP2;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] TA1;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] TA2;
        [MarshalAs(UnmanagedType.U2)]
        public UInt16 TP1;
        [MarshalAs(UnmanagedType.U2)]
        public UInt16 TP2;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] UA1;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] UA2;
        [MarshalAs(UnmanagedType.U2)]
        public UInt16 UP1;
        [MarshalAs(UnmanagedType.U2)]
        public UInt16 UP2;
    }
    /// <summary>
    /// Values start at 1, so default(CASEMODE), which is 0, matches no member.
    /// </summary>
    public enum CASEMODE {
        INSERT = 1,
        UPDATE = 2,
        SELECT = 3,
        REEDIT = 4,
        DELECT = 5,
    }
    /// <summary>
    /// Every member is negative, from -1 to -6, so default(CONNECT), which is 0, matches none of
    /// them.
    /// </summary>
    public enum CONNECT {
        DISCONNECT = -1,
        CONNECTING = -2,
        CONNECTED = -3,
        LOGOUT_CONTINUOUS = -4,
        LOGOUT_SUCCESS = -5,
        LOGOUT_ERROR = -6,
    }
    /// <summary>
    /// Marshals to 236 bytes. Eight Int32 fields give 32, eight doubles give 64, three 11-character
    /// strings give 66, two 20-character strings give 80, and ReStart gives 2.
    /// </summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode, Pack = 1)]
    public struct CT_SYMBOLSTRUCT {
        [MarshalAs(UnmanagedType.I4)]
        public Int32 ID;
        /// <summary>
        /// ByValTStr stores the text inline in SizeConst characters, counting a terminating null.
        /// Symbol therefore keeps at most 10 characters, and longer text is cut when marshaled.
        /// </summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string Symbol;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 20)]
        public string StrategyName;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 20)]
        public string Group;
        [MarshalAs(UnmanagedType.R8)]
        public double ExValue;
        [MarshalAs(UnmanagedType.R8)]
        public double KellyF;
        [MarshalAs(UnmanagedType.R8)]
        public double Rk;
        [MarshalAs(UnmanagedType.R8)]
        public double Evaluation;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 ActMode;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string EntryDate;
        [MarshalAs(UnmanagedType.R8)]
        public double iAvgEntryPrice;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 CP;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 NowProfit;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 RDD;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 MDD;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 C;
        [MarshalAs(UnmanagedType.R8)]
        public double ClosePrice;
        [MarshalAs(UnmanagedType.R8)]
        public double PointValue;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 Sort;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string SettlementDay;
        /// <summary>
        /// SizeConst = 1 gives this field a single 2-byte slot, the last two bytes of the 236-byte
        /// image.
        /// </summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 1)]
        public string ReStart;
    }
    /// <summary>
    /// Values 0 to 3 plus 255 all fit in one byte, the width of SMESSAGE.Level. DARK is the largest
    /// value a byte can hold.
    /// </summary>
    public enum LEVEL {
        DBUG = 0,
        INFO = 1,
        WARN = 2,
        EROR = 3,
        DARK = 255,
    }
    /// <summary>
    /// Marshals to 512 bytes. Two 51-element char arrays give 204, eight 16-element arrays give
    /// 256, and thirteen Int32 fields give 52.
    /// </summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode, Pack = 1)]
    public struct LoginStruct {
        /// <summary>
        /// 51 chars at 2 bytes each take 102 bytes inline, whatever the length of the text they
        /// carry.
        /// </summary>
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 51)]
        public char[] accountId;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] backupAddress;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 backupPort;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] dataBaseAddress;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 dataBasePort;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] dataServerAddress;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 dataServerPort;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 errorCode;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 hashCode;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] indicatorAddress;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 indicatorPort;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 loginStatus;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 51)]
        public char[] password;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] quoteAddress;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 quotePort;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] rerouteAddress;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 reroutePort;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] signalAddress;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 signalPort;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public char[] strategyAddress;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 strategyPort;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 userId;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 userVersion;
    }
    /// <summary>
    /// 0 is a member here, so default(MSGSOFT) is ADB.
    /// </summary>
    public enum MSGSOFT {
        ADB = 0,
        Line = 1,
        WeChart = 2,
        Telegram = 3,
    }
    /// <summary>
    /// Marshals to 72 bytes: two 11-character strings of 22 bytes each, plus seven Int32 fields of
    /// 4 bytes each.
    /// </summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode, Pack = 1)]
    public struct ORDERSSTRUCT {
        [MarshalAs(UnmanagedType.I4)]
        public Int32 OrderCosts;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string OrderDate;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 OrderId;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string OrderLimit;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 OrderQuantity;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 OrderStatus;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 OrderTimes;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 StrategyId;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 UserId;
    }
    /// <summary>
    /// Each member has an explicit number, so reordering members keeps their values. 6 through 9
    /// have no member, and casting an Int32 such as 7 to this enum still succeeds but matches no
    /// name.
    /// </summary>
    public enum PACKAGETYPE {
        UPLOAD = 0,
        LOGIN = 1,
        LOGOUT = 2,
        PASSWORD = 3,
        ADDRESS = 4,
        UPDATE = 5,
        DOWNLOAD = 10,
        INSTALL = 11,
        MESSAGE = 12,
        ORDERS = 13,
        APPLY = 14,
        FORGET = 15,
    }
    [Serializable]
    [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode, Pack = 1)]
    public struct QuoteStruct {
        public string accountId;
        public Int32 quoteVersion;
    }
    /// <summary>
    /// Marshals to 112 bytes: six doubles give 48, five Int32 fields give 20, and two 11-character
    /// strings give 44.
    /// </summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode, Pack = 1)]
    public struct SBARDATA {
        [MarshalAs(UnmanagedType.R8)]
        public double askPrice;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 askSize;
        [MarshalAs(UnmanagedType.R8)]
        public double barClose;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 barDataId;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string barDate;
        [MarshalAs(UnmanagedType.R8)]
        public double barHigh;
        [MarshalAs(UnmanagedType.R8)]
        public double barLow;
        [MarshalAs(UnmanagedType.R8)]
        public double barOpen;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 barPeriod;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string barTime;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 barVolume;
        [MarshalAs(UnmanagedType.R8)]
        public double bidPrice;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 bidSize;
    }
    /// <summary>
    /// Marshals to 1028 bytes. Buffer comes first, so HashCode starts at offset 1000, and
    /// PackageSize, PackageType and WorkStatus start at 1016, 1020 and 1024.
    /// </summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode, Pack = 1)]
    public struct SHEADER {
        /// <summary>
        /// Payload structs such as the 512-byte LoginStruct or the 612-byte AddressStruct fit in
        /// these 1000 bytes, and BytesToStruct reads them from offset 0.
        /// </summary>
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 1000)]
        public byte[] Buffer;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 16)]
        public byte[] HashCode;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 PackageSize;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 PackageType;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 WorkStatus;
    }
    /// <summary>
    /// Marshals to 250 bytes: five Int32 fields give 20, four 11-character strings give 88, and
    /// indicatorValue gives 142.
    /// </summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode, Pack = 1)]
    public struct SINDICATOR {
        [MarshalAs(UnmanagedType.I4)]
        public Int32 flag;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string indicatorCode;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string indicatorDate;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 indicatorId;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string indicatorName;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 indicatorNum;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 indicatorPeriod;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 indicatorPosition;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string indicatorTime;
        /// <summary>
        /// 71 characters take 142 bytes inline and hold up to 70 characters of text before the
        /// terminating null.
        /// </summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 71)]
        public string indicatorValue;
    }
    /// <summary>
    /// R4 fields are 4-byte floats, not doubles. Six floats, four Int32 fields and six 11-character
    /// strings give 24 + 16 + 132 = 172 bytes.
    /// </summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode, Pack = 1)]
    public struct SMARKETTABLE {
        [MarshalAs(UnmanagedType.R4)]
        public float LastClose;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string MarketDate;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 MarketId;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 StrategyId;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string StrategyName;
        [MarshalAs(UnmanagedType.R4)]
        public float SymbolClose;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string SymbolCode;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string SymbolGroup;
        [MarshalAs(UnmanagedType.R4)]
        public float SymbolHigh;
        [MarshalAs(UnmanagedType.R4)]
        public float SymbolLow;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string SymbolMarket;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string SymbolName;
        [MarshalAs(UnmanagedType.R4)]
        public float SymbolOpen;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 SymbolPeriod;
        [MarshalAs(UnmanagedType.R4)]
        public float SymbolProfit;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 SymbolVolume;
    }
    /// <summary>
    /// Marshals to 1169 bytes: Account gives 102, Level gives 1, Message gives 1024, and WinName
    /// gives 42. The single byte makes the total odd.
    /// </summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode, Pack = 1)]
    public struct SMESSAGE {
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 51)]
        public char[] Account;
        /// <summary>
        /// U1 stores one byte, enough for every LEVEL value from 0 to 255 once cast to byte.
        /// </summary>
        [MarshalAs(UnmanagedType.U1)]
        public byte Level;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 512)]
        public char[] Message;
        [MarshalAs(UnmanagedType.ByValArray, SizeConst = 21)]
        public char[] WinName;
    }
    /// <summary>
    /// Marshals to 82 bytes: three 11-character strings give 66, and four Int32 fields give 16.
    /// </summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode, Pack = 1)]
    public struct SORSTRUCT {
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string AccountId;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 OrderCosts;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string OrderDate;
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string OrderLimit;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 OrderQuantity;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 OrderStatus;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 StrategyId;
    }
    /// <summary>
    /// Marshals to 50 bytes: one 11-character string gives 22, three doubles give 24, and
    /// StrategyId gives 4.
    /// </summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode, Pack = 1)]
    public struct SPFSTRUCT {
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 11)]
        public string BalanceDate;
        [MarshalAs(UnmanagedType.R8)]
        public double DailyProfit;
        [MarshalAs(UnmanagedType.R8)]
        public double MaxIDD;
        [MarshalAs(UnmanagedType.R8)]
        public double NetProfit;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 StrategyId;
    }
    /// <summary>
    /// Marshals to 96 bytes: eleven doubles give 88, and two Int32 fields give 8. Because the
    /// layout is sequential, moving a field changes every later offset in the byte image.
    /// </summary>
    [Serializable]
    [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode, Pack = 1)]
    public struct SRKSTRUCT {
        [MarshalAs(UnmanagedType.R8)]
        public double Annual;
        [MarshalAs(UnmanagedType.R8)]
        public double Daily;
        [MarshalAs(UnmanagedType.R8)]
        public double LastAnnual;
        [MarshalAs(UnmanagedType.R8)]
        public double MaxDrawDown;
        [MarshalAs(UnmanagedType.R8)]
        public double Monthly;
        [MarshalAs(UnmanagedType.R8)]
        public double NetProfit;
        [MarshalAs(UnmanagedType.R8)]
        public double Profitable;
        [MarshalAs(UnmanagedType.R8)]
        public double Quarterly;
        [MarshalAs(UnmanagedType.R8)]
        public double RiskRatio;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 StrategyId;
        [MarshalAs(UnmanagedType.I4)]
        public Int32 TotalTrades;
        [MarshalAs(UnmanagedType.R8)]
        public double Weekly;
        [MarshalAs(UnmanagedType.R8)]
        public double Yesterday;
    }
}
