using AxMMI32Lib;
using Xunit;

namespace Suite.Tests
{
    public class AxMMI32Tests
    {
        [Fact]
        public void MulticasterRaisesTheWrapperEventsAndHandsBackRefValues()
        {
            var ax = new AxMMI32();
            var sink = new AxMMI32EventMulticaster(ax);
            object sender = null;
            double time = 0;
            ax.TimeChange += (s, e) => { sender = s; time = e.dTime; };
            ax.NewTrendData += (s, e) => { e.fVal = 2f; e.dTime = 9; };
            sink.TimeChange(12.5);
            Assert.Same(ax, sender);
            Assert.Equal(12.5, time);
            float fVal = 1f;
            double dTime = 3;
            sink.NewTrendData(1, ref fVal, ref dTime);
            Assert.Equal(2f, fVal);
            Assert.Equal(9, dTime);
        }
    }
}
