// Stand-in for the PLC on the serial line: one PLC per serial port, shared by every ActiveMbus
// on that port, answering only the stations that its memory holds. The memory starts from
// PlcMemory.txt beside the running program (its header says the format).
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;

namespace AutomationToolKit.Stubs
{
    public class Plc
    {
        public const string Holding = "holding", Input = "input", Coil = "coil", Discrete = "discrete";

        private static Dictionary<short, Plc> ports;

        private readonly Dictionary<short, Dictionary<string, Dictionary<int, int>>> stations = new Dictionary<short, Dictionary<string, Dictionary<int, int>>>();

        private Plc(short port)
        {
            Port = port;
        }

        public short Port { get; }

        /// <summary>
        /// The PLC on the given serial port, or null where none is.
        /// </summary>
        public static Plc OnPort(short port)
        {
            if (ports == null)
                ports = Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PlcMemory.txt"));
            Plc plc;
            return ports.TryGetValue(port, out plc) ? plc : null;
        }

        private static Dictionary<short, Plc> Load(string path)
        {
            var loaded = new Dictionary<short, Plc>();
            Plc plc = null;
            foreach (string line in File.ReadAllLines(path))
            {
                string[] word = line.Split(new[] { ' ', '\t' }, StringSplitOptions.RemoveEmptyEntries);
                if (word.Length == 0 || word[0].StartsWith("#"))
                    continue;
                if (word[0] == "port")
                {
                    plc = new Plc(short.Parse(word[1]));
                    loaded[plc.Port] = plc;
                }
                else
                {
                    plc.Area(short.Parse(word[0]), word[1])[int.Parse(word[2])] = int.Parse(word[3]);
                }
            }
            return loaded;
        }

        public bool Answers(short station)
        {
            return stations.ContainsKey(station);
        }

        public int Read(short station, string area, int address)
        {
            int value;
            return Area(station, area).TryGetValue(address, out value) ? value : 0;
        }

        public void Write(short station, string area, int address, int value)
        {
            Area(station, area)[address] = value;
        }

        public string Describe(short station)
        {
            var memory = stations[station];
            return "Station " + station + " on port " + Port + ", values set: " + string.Join(", ", new[] { Holding, Input, Coil, Discrete }.Select(a => (memory.ContainsKey(a) ? memory[a].Count : 0) + " " + a));
        }

        private Dictionary<int, int> Area(short station, string area)
        {
            Dictionary<string, Dictionary<int, int>> memory;
            if (!stations.TryGetValue(station, out memory))
                stations[station] = memory = new Dictionary<string, Dictionary<int, int>>();
            Dictionary<int, int> values;
            if (!memory.TryGetValue(area, out values))
                memory[area] = values = new Dictionary<int, int>();
            return values;
        }
    }
}
