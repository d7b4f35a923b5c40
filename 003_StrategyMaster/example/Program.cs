/*
 * Round-trips a login through the byte form the socket library uses: the login struct is
 * marshalled to bytes and copied into a fixed 1000-byte header buffer with its length and type,
 * the header is marshalled, then both are read back and printed.
 */
using System;
using StrategyMaster;

// Packs a login into a package header, turns the header into bytes and reads both back.
static class Program {
    /// <summary>
    /// Zero-fills past the text so Text can trim the padding off again; text longer than size makes
    /// CopyTo throw.
    /// </summary>
    static char[] Chars(string text, int size) {
        char[] chars = new char[size];
        text.CopyTo(0, chars, 0, text.Length);
        return chars;
    }

    static string Text(char[] chars) {
        return new string(chars).TrimEnd('\0');
    }

    static void Main() {
        LoginStruct login = new LoginStruct();
        login.accountId = Chars("demo-account", 51);
        login.password = Chars("secret", 51);
        login.quoteAddress = Chars("127.0.0.1", 16);
        login.quotePort = 7001;
        login.strategyPort = 7002;

        byte[] body = SocketLib.StructToBytes(login);
        SHEADER header = new SHEADER();
        header.Buffer = new byte[1000];
        header.HashCode = new byte[16];
        Array.Copy(body, header.Buffer, body.Length);
        // The buffer stays 1000 bytes whatever the body size, so PackageSize is what tells the
        // real body length.
        header.PackageSize = body.Length;
        header.PackageType = (int)PACKAGETYPE.LOGIN;

        byte[] wire = SocketLib.StructToBytes(header);
        Console.WriteLine("header bytes: " + wire.Length);

        SHEADER got = (SHEADER)SocketLib.BytesToStruct(wire, typeof(SHEADER));
        LoginStruct gotLogin = (LoginStruct)SocketLib.BytesToStruct(got.Buffer, typeof(LoginStruct));
        Console.WriteLine("PackageType: " + (PACKAGETYPE)got.PackageType);
        Console.WriteLine("PackageSize: " + got.PackageSize);
        Console.WriteLine("accountId: " + Text(gotLogin.accountId));
        Console.WriteLine("password: " + Text(gotLogin.password));
        Console.WriteLine("quoteAddress: " + Text(gotLogin.quoteAddress));
        Console.WriteLine("quotePort: " + gotLogin.quotePort);
        Console.WriteLine("strategyPort: " + gotLogin.strategyPort);
    }
}
