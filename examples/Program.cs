using System;
using System.Collections.Generic;
using System.Linq;

namespace Examples
{
    static class Program
    {
        static int Main(string[] args)
        {
            switch (args.FirstOrDefault())
            {
                case "ip": // ip <address>: the IP address control takes an address and raises its change event
                    var control = new IpControl.IpControl1();
                    control.IPAddrChange += (s, e) => Console.WriteLine("changed to " + e.IPAddress);
                    control.IPAddress = args[1];
                    Console.WriteLine(control);
                    return 0;
                case "sort": // sort <name>...: GAP names in natural order
                    var names = args.Skip(1).ToList();
                    names.Sort(VALSAFEN.Rallarex.SidFile.GapNameComparer.Compare);
                    Console.WriteLine(string.Join(Environment.NewLine, names));
                    return 0;
                case "at": // at <script.xml>: the commands of an AT script (needs WPF)
                    var commands = new List<ATXmlReader.CommandData>();
                    if (!new ATXmlReader.ATXmlReader(args[1], int.MaxValue).FillCommandList(commands)) return 1;
                    foreach (var c in commands)
                        Console.WriteLine(string.Join(" ", c.dataDictionary.Select(p => p.Key + "=" + p.Value)));
                    return 0;
                case "gap": // gap <project> <block>: opens the project in GAP at the block (needs GAP)
                    return GoToGap.GoToGAP.CreateApiLink(args[1]) && GoToGap.GoToGAP.GoToBlock(args[2]) ? 0 : 1;
            }
            Console.WriteLine("usage: Examples ip <address> | sort <name>... | at <script.xml> | gap <project> <block>");
            return 2;
        }
    }
}
