// Stand-ins for the three ZK terminal wrapper classes, named as 008 and 007 name them
// (Imports ZKBYN.ZKBYN; New ZKTFT.csTFT). The IFA class name is not in the code: csIFA follows
// the TFT one. Their members are in TerminalZK.cs.
namespace ZKBYN
{
    public class ZKBYN : ZKTerminales.TerminalZK
    {
    }
}

namespace ZKTFT
{
    public class csTFT : ZKTerminales.TerminalZK
    {
    }
}

namespace ZKIFA
{
    public class csIFA : ZKTerminales.TerminalZK
    {
    }
}
