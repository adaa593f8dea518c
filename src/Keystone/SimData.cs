/*
 * Holds a rateGroup string and a fieldValue string together as one value.
 */
using static Keystone.KeystoneUtils;

namespace Keystone
{
    struct SimData
    {
        public string rateGroup;
        public string fieldValue;
    }
}
