// Plain stand-in for a GSM modem (see README.md): no radio, no network. It plays the modem on
// standard input and output (socat gives it a pseudo-terminal), answers the AT commands that the
// library sends, prints each command it receives on standard error, and keeps its state in memory.
// Usage: modem.exe <data file>
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;

class Modem
{
    class Sms { public int Status; public string Pdu; }

    static readonly string[] PhoneBookMemories = { "SM", "ME", "DC", "RC", "MC" };
    static readonly Dictionary<string, string> Data = new Dictionary<string, string>();
    static readonly Dictionary<string, SortedDictionary<int, string[]>> PhoneBooks = new Dictionary<string, SortedDictionary<int, string[]>>();
    static readonly Dictionary<string, SortedDictionary<int, Sms>> Memories = new Dictionary<string, SortedDictionary<int, Sms>>();
    static readonly Dictionary<string, string> Ussd = new Dictionary<string, string>();
    static Stream output;
    static bool echo = true, locked;
    static string messageMemory = "SM", phoneBookMemory = "SM";
    static int reference;

    static void Main(string[] args)
    {
        foreach (string memory in PhoneBookMemories) PhoneBooks[memory] = new SortedDictionary<int, string[]>();
        Memories["SM"] = new SortedDictionary<int, Sms>();
        Memories["ME"] = new SortedDictionary<int, Sms>();
        foreach (string raw in File.ReadAllLines(args[0]))
        {
            string line = raw.Trim();
            int equals = line.IndexOf('=');
            if (line.StartsWith("#") || equals < 0) continue;
            string key = line.Substring(0, equals), value = line.Substring(equals + 1);
            if (key.StartsWith("pb."))
            {
                var book = PhoneBooks[key.Substring(3)];
                book[book.Count + 1] = value.Split(new[] { ',' }, 2);
            }
            else if (key.StartsWith("ussd.")) Ussd[key.Substring(5)] = value;
            else Data[key] = value;
        }
        locked = Data["pin"] != "";

        Stream input = Console.OpenStandardInput();
        output = Console.OpenStandardOutput();
        var text = new StringBuilder();
        int pduLength = -1, next;
        while ((next = input.ReadByte()) >= 0)
        {
            char c = (char)next;
            if (pduLength >= 0)
            {
                // The PDU of AT+CMGS, up to Ctrl+Z; Esc cancels it.
                if (c == (char)26) { Answer(Submit(text.ToString().Trim(), pduLength)); pduLength = -1; text.Length = 0; }
                else if (c == (char)27) { Answer("OK"); pduLength = -1; text.Length = 0; }
                else { if (echo) Write(c.ToString()); if (c != '\r' && c != '\n') text.Append(c); }
                continue;
            }
            if (echo) Write(c.ToString());
            if (c == '\r')
            {
                string command = text.ToString().Trim();
                text.Length = 0;
                if (command == "") continue;
                Console.Error.WriteLine(command);
                if (command.ToUpper().StartsWith("AT+CMGS=") && !locked && int.TryParse(command.Substring(8), out pduLength))
                    Write("\r\n> ");
                else
                    Answer(Handle(command));
            }
            else if (c != '\n') text.Append(c);
        }
    }

    static void Write(string text)
    {
        byte[] bytes = Encoding.GetEncoding(28591).GetBytes(text);
        output.Write(bytes, 0, bytes.Length);
        output.Flush();
    }

    static void Answer(string lines)
    {
        foreach (string line in lines.Split('\n')) Write("\r\n" + line + "\r\n");
    }

    static string Quoted(string value)
    {
        return value.Trim().Trim('"');
    }

    static string Handle(string command)
    {
        string upper = command.ToUpper();
        string argument = command.Contains("=") ? command.Substring(command.IndexOf('=') + 1) : "";
        string[] arguments = argument.Split(',').Select(Quoted).ToArray();
        string[] needSim = { "AT+CMGS", "AT+CMGL", "AT+CMGD", "AT+CPMS", "AT+CPBS", "AT+CPBR", "AT+CIMI", "AT+CSCA", "AT+CUSD", "ATD" };
        if (locked && needSim.Any(upper.StartsWith)) return "+CME ERROR: 11";

        if (upper == "AT") return "OK";
        if (upper == "ATE0" || upper == "ATE1") { echo = upper == "ATE1"; return "OK"; }
        if (upper == "AT+CMGF=0") return "OK";
        if (upper == "AT+CPIN?") return (locked ? "+CPIN: SIM PIN" : "+CPIN: READY") + "\nOK";
        if (upper.StartsWith("AT+CPIN="))
        {
            // A wrong PIN gives +CME ERROR: 16 however often it is tried; a real SIM blocks after
            // three wrong tries and then asks for the PUK.
            if (arguments[0] != Data["pin"]) return "+CME ERROR: 16";
            locked = false;
            return "OK";
        }
        if (upper == "AT+CGSN") return Data["imei"] + "\nOK";
        if (upper == "AT+CIMI") return Data["imsi"] + "\nOK";
        if (upper == "AT+CGMI") return Data["manufacturer"] + "\nOK";
        if (upper == "AT+CGMM") return Data["model"] + "\nOK";
        if (upper == "AT+CGMR") return Data["revision"] + "\nOK";
        if (upper == "AT+CBC") return "+CBC: 0," + Data["battery"] + "\nOK";
        if (upper == "AT+CSQ") return "+CSQ: " + Data["signal"] + ",99\nOK";
        if (upper == "AT+COPS?") return "+COPS: 0,0,\"" + Data["operator"] + "\"\nOK";
        if (upper == "AT+CSMS?") return "+CSMS: 0,1,1,1\nOK";
        if (upper == "AT+CSCA?") return "+CSCA: \"" + Data["smsc"] + "\"," + (Data["smsc"].StartsWith("+") ? 145 : 129) + "\nOK";
        if (upper.StartsWith("AT+CSCA=")) { Data["smsc"] = arguments[0]; return "OK"; }
        if (upper.StartsWith("ATD") && upper.EndsWith(";"))
        {
            var dialled = PhoneBooks["DC"];
            dialled[dialled.Count == 0 ? 1 : dialled.Keys.Max() + 1] = new[] { command.Substring(3, command.Length - 4), "" };
            return "OK";
        }
        if (upper == "ATH") return "OK";
        if (upper.StartsWith("AT+CUSD="))
        {
            if (arguments.Length < 2 || !Ussd.ContainsKey(arguments[1])) return "+CME ERROR: 100";
            return "OK\n+CUSD: 0,\"" + Ussd[arguments[1]] + "\",15";
        }
        if (upper.StartsWith("AT+CPMS="))
        {
            if (!Memories.ContainsKey(arguments[0].ToUpper())) return "+CMS ERROR: 302";
            messageMemory = arguments[0].ToUpper();
            int used = Memories[messageMemory].Count;
            // One memory serves both reading and deleting, and all three pairs repeat its count
            // against a fixed 30. A real modem keeps the three memories apart and reports their
            // real sizes. New messages here always go to SM.
            return "+CPMS: " + used + ",30," + used + ",30," + used + ",30\nOK";
        }
        if (upper.StartsWith("AT+CMGL="))
        {
            var list = new StringBuilder();
            int status = int.Parse(arguments[0]);
            foreach (var message in Memories[messageMemory])
            {
                if (status != 4 && message.Value.Status != status) continue;
                list.Append("+CMGL: " + message.Key + "," + message.Value.Status + ",," + (message.Value.Pdu.Length / 2 - 1 - Convert.ToInt32(message.Value.Pdu.Substring(0, 2), 16)) + "\n" + message.Value.Pdu + "\n");
                if (message.Value.Status == 0) message.Value.Status = 1;
            }
            return list + "OK";
        }
        if (upper.StartsWith("AT+CMGD="))
        {
            var messages = Memories[messageMemory];
            int flag = arguments.Length > 1 ? int.Parse(arguments[1]) : 0;
            if (flag == 0) return messages.Remove(int.Parse(arguments[0])) ? "OK" : "+CMS ERROR: 321";
            // Delete flags 2 and 3 remove only read messages here, as flag 1 does; a real modem
            // also removes stored sent messages for 2, and unsent ones as well for 3.
            foreach (int index in messages.Keys.ToList())
                if (flag == 4 || messages[index].Status == 1) messages.Remove(index);
            return "OK";
        }
        if (upper.StartsWith("AT+CPBS="))
        {
            if (!PhoneBooks.ContainsKey(arguments[0].ToUpper())) return "+CME ERROR: 3";
            phoneBookMemory = arguments[0].ToUpper();
            return "OK";
        }
        // The ranges 250, 500 and 10 and the text lengths 40 and 18 are fixed here, where a real
        // modem reports those of its SIM or memory.
        if (upper == "AT+CPBR=?") return "+CPBR: (1-" + (phoneBookMemory == "SM" ? 250 : phoneBookMemory == "ME" ? 500 : 10) + "),40,18\nOK";
        if (upper.StartsWith("AT+CPBR="))
        {
            var list = new StringBuilder();
            int first = int.Parse(arguments[0]), last = arguments.Length > 1 ? int.Parse(arguments[1]) : first;
            foreach (var entry in PhoneBooks[phoneBookMemory].Where(item => item.Key >= first && item.Key <= last))
                list.Append("+CPBR: " + entry.Key + ",\"" + entry.Value[0] + "\"," + (entry.Value[0].StartsWith("+") ? 145 : 129) + ",\"" + entry.Value[1] + "\"\n");
            return list + "OK";
        }
        return "ERROR";
    }

    /// <summary>
    /// Takes an SMS-SUBMIT (with the SMSC first) and answers its reference. A message to the
    /// stand-in's own number is delivered into SM as an SMS-DELIVER, as a network would.
    /// </summary>
    static string Submit(string hex, int length)
    {
        Console.Error.WriteLine("PDU " + hex);
        byte[] pdu;
        try { pdu = Enumerable.Range(0, hex.Length / 2).Select(i => Convert.ToByte(hex.Substring(i * 2, 2), 16)).ToArray(); }
        catch (FormatException) { return "+CMS ERROR: 304"; }
        if (pdu.Length == 0 || pdu.Length - 1 - pdu[0] != length) return "+CMS ERROR: 304";
        byte[] tpdu = pdu.Skip(1 + pdu[0]).ToArray();
        if ((tpdu[0] & 3) != 1) return "+CMS ERROR: 304";
        reference = (reference + 1) % 256;

        int digits = tpdu[2], at = 4 + (digits + 1) / 2;
        string number = Digits(tpdu, 4, digits);
        byte protocol = tpdu[at], coding = tpdu[at + 1];
        int validity = (tpdu[0] >> 3) & 3;
        at += 2 + (validity == 2 ? 1 : validity == 0 ? 0 : 7);
        if (number == Data["number"].TrimStart('+'))
        {
            var deliver = new List<byte>();
            deliver.AddRange(Address(Data["smsc"], true));
            deliver.Add((byte)(0x04 | (tpdu[0] & 0x40)));
            deliver.AddRange(Address(Data["number"], false));
            deliver.Add(protocol);
            deliver.Add(coding);
            DateTime now = DateTime.Now;
            int zone = (int)(TimeZoneInfo.Local.GetUtcOffset(now).TotalMinutes / 15);
            foreach (int part in new[] { now.Year % 100, now.Month, now.Day, now.Hour, now.Minute, now.Second, Math.Abs(zone) })
                deliver.Add((byte)((part % 10) << 4 | part / 10));
            if (zone < 0) deliver[deliver.Count - 1] |= 0x08;
            deliver.AddRange(tpdu.Skip(at));
            var inbox = Memories["SM"];
            inbox[inbox.Count == 0 ? 1 : inbox.Keys.Max() + 1] = new Sms { Status = 0, Pdu = BitConverter.ToString(deliver.ToArray()).Replace("-", "") };
        }
        return "+CMGS: " + reference + "\nOK";
    }

    static string Digits(byte[] bytes, int start, int count)
    {
        var text = new StringBuilder();
        for (int digit = 0; digit < count; digit++)
            text.Append("0123456789*#abc"[(bytes[start + digit / 2] >> (4 * (digit % 2))) & 0xF]);
        return text.ToString();
    }

    /// <summary>
    /// An address: an SMSC counts its length in octets, any other number in digits.
    /// </summary>
    static byte[] Address(string number, bool smsc)
    {
        string digits = number.TrimStart('+');
        var bytes = new List<byte>();
        for (int i = 0; i < digits.Length; i += 2)
            bytes.Add((byte)(("0123456789*#".IndexOf(digits[i])) | (i + 1 < digits.Length ? "0123456789*#".IndexOf(digits[i + 1]) : 15) << 4));
        bytes.Insert(0, (byte)(number.StartsWith("+") ? 0x91 : 0x81));
        bytes.Insert(0, (byte)(smsc ? bytes.Count : digits.Length));
        return bytes.ToArray();
    }
}
