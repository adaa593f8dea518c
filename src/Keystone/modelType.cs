using System.Windows.Forms;

using static Keystone.KeystoneUtils;

namespace Keystone
{
    enum modelType
    {
        /// <summary>
        /// NONE is the default value of the enum and marks no model chosen.
        /// </summary>
        NONE, //default value. This shouldn't be used for anything valid.
        GAP3,
    };
}
