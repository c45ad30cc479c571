// Stand-in for the test engine stxcon.exe and the drives it reaches (a device host this machine
// lacks): not a rebuild, only what the program's own code needs to run. It reads its drives from
// drives.txt beside it (or the file the environment variable STXCON_DRIVES names; the format is at
// the top of drives.txt). STXCON_STEP_MS is the time between two progress lines (default 200 ms).
//
// The program writes script statements, each ending with ';', then a line <EOF>; the engine runs
// the statements gathered so far and prints its answers, one item a line:
//   use apti|spti|upti;   the interface of the statements that follow
//   d=<n>;                selects drive n on that interface
//   ListDevices();        DEVICE|key=value|... for each drive on the interface, then END
//   ident();              IDENT|key=value|... of the selected drive (ERROR|why without one), then END
//   <test function>(...); PROGRESS|<0-100> lines, STATUS|<sub-test> as each sub-test starts,
//                         ERROR|<text> for each error, and last RESULT|Pass or RESULT|Fail|<why>
//                         (RESULT|Aborted when its standard input closes first)
//   an erase also prints SECTOR0|before|<hex bytes> as it starts and SECTOR0|after|<hex bytes>
//                         just before its RESULT: sector 0 of the drive before and after it
//   memset(upw,...); upw[i] = 0x..; TestPassword(u,upw); TestPasswordText(u,"pw");
//                         PASSWORD|100 when the password is the drive's, else PASSWORD|Fail
//   quit(0);              ends the engine, as closing its standard input does.
// Other statements (declarations, the loader scripts) are accepted silently.
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;

static class Stxcon {
    // One drive of the drive file: its fields in file order.
    class Drive {
        public readonly List<KeyValuePair<string, string>> Fields = new List<KeyValuePair<string, string>>();
        public string this[string key] {
            get {
                foreach (var field in Fields)
                    if (string.Equals(field.Key, key, StringComparison.OrdinalIgnoreCase)) return field.Value;
                return "";
            }
        }
        public bool Flag(string key) { return IsTrue(this[key]); }
    }

    // Test functions: progress steps, what the drive must have ("key" True, "!key" not True,
    // "key=value") and the sub-tests reported as STATUS lines.
    static Tuple<int, string, string> T(int steps, string needs, string phases = "") {
        return Tuple.Create(steps, needs, phases);
    }
    static readonly Dictionary<string, Tuple<int, string, string>> tests = new Dictionary<string, Tuple<int, string, string>> {
        { "ATASmartTrip", T(5, "") },
        { "DST", T(10, "") },
        { "ShortGeneric", T(12, "", "Outer Scan,Inner Scan,Random Read") },
        { "LongGeneric", T(50, "", "Full Scan") },
        { "ScanEntireDevice", T(50, "", "Full Scan") },
        { "DSTandClean", T(20, "", "Short DST,Clean") },
        { "IntelligentScan", T(20, "") },
        { "ZeroDrive", T(40, "!BootDrive") },
        { "EraseBootSectors", T(5, "!BootDrive") },
        { "PsidDriveErase", T(10, "sedSupported") },
        { "Sanitize_Erase", T(20, "blockEraseSupported !sanitizeFrozen") },
        { "ISE", T(10, "cryptoScrambleSupported !sanitizeFrozen") },
        { "SanitizeOverwrite", T(10, "overwriteSupported !sanitizeFrozen") },
        { "Clear_Nand", T(5, "isHybrid") },
        { "DisableSid", T(5, "sedSupported TCGOpal") },
        { "SetActivationIEEE1667Port", T(5, "IEEE1667Supported") },
        { "SCTWriteSame", T(30, "ATAdeviceInfo.SCTWriteSameSupported") },
        { "WriteSame", T(30, "interface=spti") },
        { "ATASecurityErase", T(20, "ATAdeviceInfo.SecuritySupported !ATAdeviceInfo.SecurityFrozen !BootDrive") },
        { "SCSIFormat", T(30, "interface=spti !BootDrive") },
        { "SegmentedDownload", T(10, "interface=spti") },
    };

    static readonly List<Drive> drives = new List<Drive>();
    static readonly BlockingCollection<string> input = new BlockingCollection<string>();
    static int stepMs = 200;
    static string iface;                // chosen by "use apti|spti|upti;"
    static int selected = -1;           // chosen by "d=<n>;"
    static byte[] upw = new byte[32];   // password as scan codes, "upw[i] = 0x..;"

    static int Main() {
        if (!int.TryParse(Environment.GetEnvironmentVariable("STXCON_STEP_MS"), out stepMs) || stepMs < 0) stepMs = 200;
        string file = Environment.GetEnvironmentVariable("STXCON_DRIVES");
        if (string.IsNullOrEmpty(file)) file = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "drives.txt");
        if (File.Exists(file)) LoadDrives(file); else Console.Error.WriteLine("stxcon: no drive file " + file);

        var reader = new Thread(() => {
            string line;
            while ((line = Console.In.ReadLine()) != null) input.Add(line);
            input.CompleteAdding();
        });
        reader.IsBackground = true;
        reader.Start();

        var script = new StringBuilder();
        foreach (string line in input.GetConsumingEnumerable()) {
            if (line.Trim() != "<EOF>") { script.AppendLine(line); continue; }
            foreach (string statement in Statements(script.ToString())) Execute(statement);
            script.Clear();
        }
        return 0;
    }

    static void LoadDrives(string file) {
        foreach (string line in File.ReadAllLines(file)) {
            if (line.Trim().Length == 0 || line.TrimStart().StartsWith("#")) continue;
            var drive = new Drive();
            foreach (string item in line.Split('|')) {
                int eq = item.IndexOf('=');
                if (eq > 0) drive.Fields.Add(new KeyValuePair<string, string>(item.Substring(0, eq).Trim(), item.Substring(eq + 1).Trim()));
            }
            drives.Add(drive);
        }
    }

    static void Print(string line) {
        Console.Out.WriteLine(line);
        Console.Out.Flush();
    }

    // Statements end with ';' outside double quotes; "\\" and "\"" are escapes inside quotes.
    static IEnumerable<string> Statements(string script) {
        var text = new StringBuilder();
        bool quoted = false;
        for (int i = 0; i < script.Length; i++) {
            char c = script[i];
            if (quoted && c == '\\' && i + 1 < script.Length) { text.Append(c).Append(script[++i]); continue; }
            if (c == '"') quoted = !quoted;
            if (c == ';' && !quoted) {
                if (text.ToString().Trim().Length > 0) yield return text.ToString().Trim();
                text.Clear();
            } else text.Append(c);
        }
        if (text.ToString().Trim().Length > 0) yield return text.ToString().Trim();
    }

    // Arguments split at commas outside quotes; quoted ones lose their quotes and escapes.
    static string[] Args(string text) {
        var args = new List<string>();
        var arg = new StringBuilder();
        bool quoted = false;
        for (int i = 0; i < text.Length; i++) {
            char c = text[i];
            if (quoted && c == '\\' && i + 1 < text.Length) arg.Append(text[++i]);
            else if (c == '"') quoted = !quoted;
            else if (c == ',' && !quoted) { args.Add(arg.ToString().Trim()); arg.Clear(); }
            else arg.Append(c);
        }
        if (args.Count > 0 || arg.ToString().Trim().Length > 0) args.Add(arg.ToString().Trim());
        return args.ToArray();
    }

    static string Arg(string[] args, int index) { return index < args.Length ? args[index] : ""; }

    static bool OnInterface(Drive d) {
        return iface == null || string.Equals(d["interface"], iface, StringComparison.OrdinalIgnoreCase);
    }

    static Drive Selected() {
        return drives.FirstOrDefault(d => OnInterface(d) && d["Device"] == selected.ToString());
    }

    static string NoDrive() { return "no drive " + selected + " on " + (iface ?? "any interface"); }

    // Fields for the stand-in alone: a drive shows its PSID only on its label, where the user reads it.
    static readonly string[] hidden = { "fail", "password", "PSID", "sector0" };

    static string Fields(Drive d) {
        return string.Join("|", d.Fields.Where(f => !hidden.Contains(f.Key)).Select(f => f.Key + "=" + f.Value));
    }

    static void Execute(string statement) {
        Match m;
        if (statement.StartsWith("#clearall")) {
            selected = -1;
            Array.Clear(upw, 0, upw.Length);
        } else if ((m = Regex.Match(statement, @"^use\s+(\w+)$")).Success) {
            iface = m.Groups[1].Value.ToLowerInvariant();
        } else if ((m = Regex.Match(statement, @"^d\s*=\s*(\d+)$")).Success) {
            selected = int.Parse(m.Groups[1].Value);
        } else if ((m = Regex.Match(statement, @"^upw\[(\d+)\]\s*=\s*0x([0-9A-Fa-f]{1,2})$")).Success) {
            int index = int.Parse(m.Groups[1].Value);
            if (index < upw.Length) upw[index] = Convert.ToByte(m.Groups[2].Value, 16);
        } else if ((m = Regex.Match(statement, @"^(\w+)\s*\((.*)\)$", RegexOptions.Singleline)).Success) {
            Call(m.Groups[1].Value, Args(m.Groups[2].Value));
        }
        // Anything else (declarations, assignments, loader text) is accepted silently.
    }

    static void Call(string name, string[] args) {
        Drive drive = Selected();
        switch (name) {
            case "ListDevices": // before any "use", the drives of every interface
                foreach (Drive d in drives.Where(OnInterface)) Print("DEVICE|" + Fields(d));
                Print("END");
                break;
            case "ident":
                Print(drive == null ? "ERROR|" + NoDrive() : "IDENT|" + Fields(drive));
                Print("END");
                break;
            case "quit":
                int code;
                int.TryParse(Arg(args, 0), out code);
                Console.Out.Flush();
                Environment.Exit(code);
                break;
            case "memset":
                if (Arg(args, 0) == "upw") Array.Clear(upw, 0, upw.Length);
                break;
            case "TestPassword":
            case "TestPasswordText":
                TestPassword(drive, name == "TestPassword", Arg(args, 1));
                break;
            default:
                if (tests.ContainsKey(name)) RunTest(drive, name, args);
                break;
        }
    }

    // Scan codes of the keys, as UtilityFunctions.InitializeScanCodes and TranslateKey give them:
    // each row starts at a code and holds the unshifted and shifted character of each key.
    static readonly Dictionary<char, byte> scanCodes = new Dictionary<char, byte>();
    static Stxcon() {
        var rows = new Dictionary<byte, string> {
            { 0x02, "1!2@3#4$5%6^7&8*9(0)-_=+" }, { 0x10, "qQwWeErRtTyYuUiIoOpP[{]}" },
            { 0x1E, "aAsSdDfFgGhHjJkKlL;:" }, { 0x28, "\"'" }, { 0x2B, "|\\" },
            { 0x2C, "zZxXcCvVbBnNmM,<.>/?" }, { 0x39, "  " } };
        foreach (var row in rows)
            for (int i = 0; i < row.Value.Length; i++)
                if (!scanCodes.ContainsKey(row.Value[i])) scanCodes[row.Value[i]] = (byte)(row.Key + i / 2);
    }

    // TestPassword(u,upw) / TestPasswordText(u,"pw") against the selected drive's password; with
    // no drive selected, against the FDE drives with security enabled on the interface in use.
    static void TestPassword(Drive drive, bool asScanCodes, string text) {
        var candidates = drive != null ? new List<Drive> { drive }
            : drives.Where(d => OnInterface(d) && d.Flag("fdeSupported") && d.Flag("ATAdeviceInfo.SecurityEnabled")).ToList();
        bool verified = false;
        foreach (Drive d in candidates) {
            string password = d["password"];
            if (d.Flag("ATAdeviceInfo.SecurityCountExpired")) Print("ERROR|Security Count Expired");
            else if (password.Length == 0) continue;
            else if (asScanCodes)
                verified |= password.Select(c => scanCodes.ContainsKey(c) ? scanCodes[c] : (byte)0).SequenceEqual(upw.TakeWhile(b => b != 0));
            else verified |= password == text;
        }
        Print(verified ? "PASSWORD|100" : "PASSWORD|Fail");
    }

    // Why the drive does not meet a requirement of a test, or null when it does.
    static string Missing(Drive d, string need) {
        if (need.StartsWith("!")) return d.Flag(need.Substring(1)) ? need.Substring(1) + " is set" : null;
        int eq = need.IndexOf('=');
        if (eq > 0) return string.Equals(d[need.Substring(0, eq)], need.Substring(eq + 1), StringComparison.OrdinalIgnoreCase)
            ? null : need.Substring(0, eq) + " is not " + need.Substring(eq + 1);
        return d.Flag(need) ? null : need + " is not set";
    }

    static bool IsTrue(string value) { return string.Equals(value, "true", StringComparison.OrdinalIgnoreCase); }

    static string FirmwareFile(string path) {
        if (!File.Exists(path) && Path.DirectorySeparatorChar == '/') path = path.Replace('\\', '/');
        if (!File.Exists(path)) return "firmware file not found: " + path;
        if (new FileInfo(path).Length == 0) return "firmware file is empty: " + path;
        return null;
    }

    // Erases: a crypto or sanitize erase leaves a pseudo-random fill in sector 0 (zeros when a full
    // overwrite follows), the others zeros; a failed erase leaves it as it was.
    static readonly string[] cryptoErases = { "PsidDriveErase", "Sanitize_Erase", "ISE" };
    static readonly string[] overwriteErases = { "ZeroDrive", "EraseBootSectors", "SanitizeOverwrite", "SCTWriteSame", "WriteSame", "ATASecurityErase", "SCSIFormat" };

    // Sector 0 of the drive: its sector0= field (hex bytes), else the bytes of its serial repeated.
    static byte[] Sector0(Drive d) {
        string hex = Regex.Replace(d["sector0"], @"\s", "");
        byte[] serial = Encoding.ASCII.GetBytes(d["Serial"] + " ");
        var sector = new byte[512];
        for (int i = 0; i < sector.Length; i++)
            sector[i] = hex.Length == 0 ? serial[i % serial.Length] : 2 * i + 1 < hex.Length ? Convert.ToByte(hex.Substring(2 * i, 2), 16) : (byte)0;
        return sector;
    }

    static string Hex(byte[] bytes) { return BitConverter.ToString(bytes).Replace('-', ' '); }

    static void RunTest(Drive d, string name, string[] args) {
        if (d == null) { Print("RESULT|Fail|" + NoDrive()); return; }
        bool overwrite = false;
        byte[] sector0 = cryptoErases.Contains(name) || overwriteErases.Contains(name) ? Sector0(d) : null;
        if (sector0 != null) Print("SECTOR0|before|" + Hex(sector0));
        void Finish(string result) {
            if (sector0 != null) {
                var after = new byte[sector0.Length];
                if (result != "Pass") after = sector0;
                else if (cryptoErases.Contains(name) && !overwrite) new Random(d["Serial"].Aggregate(17, (h, c) => h * 31 + c)).NextBytes(after);
                Print("SECTOR0|after|" + Hex(after));
            }
            Print("RESULT|" + result);
        }
        int steps = tests[name].Item1;
        var phases = tests[name].Item3.Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries).ToList();
        string why = null;
        foreach (string need in tests[name].Item2.Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries)) {
            string missing = Missing(d, need);
            if (missing == null) continue;
            Finish("Fail|not possible on this drive: " + missing);
            return;
        }

        switch (name) {
            case "DST":
                bool isLong = Arg(args, 0).ToLowerInvariant() == "long";
                if (isLong) steps = 40;
                phases.Add(isLong ? "Long self-test" : "Short self-test");
                break;
            case "PsidDriveErase":
                if (d["PSID"].Length == 0 || Arg(args, 1).Trim() != d["PSID"]) why = "PSID does not match the drive";
                overwrite = IsTrue(Arg(args, 2));
                break;
            case "Sanitize_Erase":
            case "ISE":
                overwrite = IsTrue(Arg(args, 0));
                break;
            case "ATASecurityErase":
                if (IsTrue(Arg(args, 0)) && !d.Flag("ATAdeviceInfo.EnhancedSecurityErase")) why = "enhanced security erase is not supported";
                else if (d.Flag("ATAdeviceInfo.SecurityLocked") && Arg(args, 2) != d["password"]) why = "security password refused";
                overwrite = IsTrue(Arg(args, 3));
                break;
            case "SanitizeOverwrite":
                int passes = int.Parse(Arg(args, 1));
                steps *= passes;
                for (int pass = 1; pass <= passes; pass++)
                    phases.Add("Overwrite pass " + pass + " of " + passes + (IsTrue(Arg(args, 0)) && pass % 2 == 0 ? " (inverted)" : ""));
                break;
            case "SegmentedDownload":
                why = FirmwareFile(Arg(args, 1));
                break;
        }
        if (why != null) { Finish("Fail|" + why); return; }
        if (overwrite) {
            if (phases.Count == 0) phases.Add(name);
            phases.Add("Full overwrite");
            steps *= 2;
        }

        bool marked = d["fail"].Split(',').Any(f => f.Trim() == name);
        int failAt = marked ? steps * 3 / 5 : -1;
        int phase = -1;
        for (int step = 0; step <= steps; step++) {
            if (input.IsAddingCompleted) { Print("RESULT|Aborted"); Environment.Exit(0); }
            if (phases.Count > 0 && step < steps && step * phases.Count / steps != phase) {
                phase = step * phases.Count / steps;
                Print("STATUS|" + phases[phase]);
            }
            Print("PROGRESS|" + step * 100 / steps);
            if (step == failAt) {
                ulong maxLba;
                ulong.TryParse(d["MaxLba"], out maxLba);
                string error = "error at LBA " + (maxLba / 5 * 3);
                Print("ERROR|" + name + ": " + error);
                Finish("Fail|" + error);
                return;
            }
            if (step < steps) Thread.Sleep(stepMs);
        }
        Finish("Pass");
    }
}
