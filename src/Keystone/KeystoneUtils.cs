/*
 * Declares channelInfo, a plain record with public fields: an index, an xref location, and string
 * fields named cat, block, description and mdlVar.
 */
using System.Windows.Forms;
using Control = System.Windows.Forms.Control;

namespace Keystone
{
    internal class KeystoneUtils
    {
        #region channelInfo
        public class channelInfo
        {
            public int index;
            public int xrefLocation;
            public string cat;
            public string block;
            public string description;
            public string mdlVar;
        }
        #endregion channelInfo
    }
}
