using System;
using System.Collections;
using System.IO;
using System.Runtime.InteropServices;
using System.Runtime.Serialization.Formatters.Binary;
using StrategyMaster;
using Xunit;

/// <summary>
/// Checks SocketLib's marshalling helpers: exact byte sizes and offsets, a login carried inside a
/// header and back, truncation of fixed-size strings, null for short input, and the
/// serializer-based CLR pair, including refusal of malformed or foreign bytes.
/// </summary>
public class SocketLibTests {
    static char[] Chars(string text, int size) {
        char[] chars = new char[size];
        text.CopyTo(0, chars, 0, text.Length);
        return chars;
    }

    [Fact]
    public void LoginInHeaderSurvivesBytesAndBack() {
        LoginStruct login = new LoginStruct {
            accountId = Chars("acc", 51), password = Chars("pw", 51),
            quoteAddress = Chars("127.0.0.1", 16), quotePort = 7001, userVersion = -3
        };
        byte[] body = SocketLib.StructToBytes(login);
        Assert.Equal(512, body.Length);
        SHEADER header = new SHEADER { Buffer = new byte[1000], HashCode = new byte[16], PackageType = (int)PACKAGETYPE.LOGIN, PackageSize = body.Length };
        Array.Copy(body, header.Buffer, body.Length);
        // A marked byte at the last hash position shows the 16-byte array travels whole.
        header.HashCode[15] = 0xAB;

        byte[] wire = SocketLib.StructToBytes(header);
        // The header is 1028 bytes with PackageType's int at offset 1020, read here in the
        // machine's byte order.
        Assert.Equal(1028, wire.Length);
        Assert.Equal((int)PACKAGETYPE.LOGIN, BitConverter.ToInt32(wire, 1020));

        SHEADER got = (SHEADER)SocketLib.BytesToStruct(wire, typeof(SHEADER));
        Assert.Equal(0xAB, got.HashCode[15]);
        Assert.Equal(512, got.PackageSize);
        LoginStruct gotLogin = (LoginStruct)SocketLib.BytesToStruct(got.Buffer, typeof(LoginStruct));
        Assert.Equal("acc", new string(gotLogin.accountId, 0, 3));
        Assert.Equal("127.0.0.1", new string(gotLogin.quoteAddress).TrimEnd('\0'));
        Assert.Equal(7001, gotLogin.quotePort);
        // A negative version checks that the sign survives.
        Assert.Equal(-3, gotLogin.userVersion);
    }

    [Fact]
    public void ByValTStrKeepsItsSizeLessTheTerminator() {
        SURSTRUCT user = new SURSTRUCT { AccountId = "user", IsEnabled = true, UserName = "a name longer than twenty" };
        byte[] bytes = SocketLib.StructToBytes(user);
        Assert.Equal(Marshal.SizeOf(typeof(SURSTRUCT)), bytes.Length);
        // The sum is 543 bytes, equal to Marshal.SizeOf, so StructToBytes writes exactly the
        // marshalled size.
        Assert.Equal(11 * 2 + 4 + 1 + (11 + 11 + 101 + 51 + 21 * 4) * 2, bytes.Length);

        SURSTRUCT got = (SURSTRUCT)SocketLib.BytesToStruct(bytes, typeof(SURSTRUCT));
        Assert.Equal("user", got.AccountId);
        Assert.True(got.IsEnabled);
        // The 25-character name comes back as its first 20 characters, one place of the field
        // being kept for the terminator.
        Assert.Equal("a name longer than t", got.UserName);
    }

    [Fact]
    public void ShortBufferGivesNull() {
        // 1027 is one byte short of a SHEADER's 1028 and gives null, not a partly filled struct.
        Assert.Null(SocketLib.BytesToStruct(new byte[1027], typeof(SHEADER)));
    }

    [Fact]
    public void ClrRoundTripAndForeignBytes() {
        SPFSTRUCT pf = new SPFSTRUCT { BalanceDate = "2026-12-18", NetProfit = 12.5, StrategyId = 9 };
        byte[] bytes = SocketLib.StructToBytesCLR(pf);
        SPFSTRUCT got = (SPFSTRUCT)SocketLib.BytesToStructCLR(bytes);
        Assert.Equal("2026-12-18", got.BalanceDate);
        Assert.Equal(12.5, got.NetProfit);
        Assert.Equal(9, got.StrategyId);

        Assert.Null(SocketLib.BytesToStructCLR(new byte[] { 1, 2, 3, 4 }));

        // Bytes that name a type other than the library's structs are not turned into it.
        MemoryStream other = new MemoryStream();
        // This is a well-formed stream, so the null can't come from bad bytes.
        new BinaryFormatter().Serialize(other, new ArrayList { 1 });
        Assert.Null(SocketLib.BytesToStructCLR(other.ToArray()));
    }
}
