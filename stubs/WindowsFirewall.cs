// Stand-in for the Windows firewall's COM objects HNetCfg.FwPolicy2 and HNetCfg.FWRule, which only
// Windows has. VB's CreateObject finds these classes by their ProgId; the rules added are kept in
// memory for the whole process, as the system firewall keeps them, so an opened port can be read back.
using System.Collections.Generic;
using System.Runtime.InteropServices;

namespace Stubs
{
    [ProgId("HNetCfg.FwPolicy2")]
    public class FwPolicy2
    {
        static readonly List<FWRule> rules = new List<FWRule>();

        public List<FWRule> Rules { get { return rules; } }
    }

    [ProgId("HNetCfg.FWRule")]
    public class FWRule
    {
        public string Name { get; set; }
        public int Protocol { get; set; }
        public string LocalPorts { get; set; }
        public int Direction { get; set; }
        public int Action { get; set; }
        public bool Enabled { get; set; }
    }
}
