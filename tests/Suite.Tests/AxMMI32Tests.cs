/*
 * Calling TimeChange on an AxMMI32EventMulticaster built over an AxMMI32 raises that wrapper's
 * TimeChange event, with the wrapper as sender and the time passed through unchanged.
 */
using AxMMI32Lib;
using Xunit;

namespace Suite.Tests
{
    public class AxMMI32Tests
    {
        [Fact]
        public void MulticasterRaisesTheWrapperEvents()
        {
            var ax = new AxMMI32();
            var sink = new AxMMI32EventMulticaster(ax);
            object sender = null;
            double time = 0;
            ax.TimeChange += (s, e) => { sender = s; time = e.dTime; };
            sink.TimeChange(12.5);
            Assert.Same(ax, sender);
            Assert.Equal(12.5, time);
        }
    }
}
