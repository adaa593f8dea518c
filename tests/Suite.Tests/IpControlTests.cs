/*
 * Each test hosts a new IpControl1 in a shown form and records the last address raised by
 * IPAddrChange. It then sets the address either through the property or by writing into the
 * control's child text boxes.
 */
using System;
using System.Windows.Forms;
using IpControl;
using Xunit;

namespace Suite.Tests
{
    public class IpControlTests : IDisposable
    {
        IpControl1 control = new IpControl1();
        Form form = new Form();
        string raised;

        public IpControlTests()
        {
            form.Controls.Add(control);
            // The form is shown so the control and its child boxes get real handles before text is
            // set.
            form.Show();
            control.IPAddrChange += (s, e) => raised = e.IPAddress;
        }

        public void Dispose() => form.Dispose();

        /// <summary>
        /// The child boxes are named byte0 to byte3 in address order: Box(0) holds the first part,
        /// as the 300 case shows.
        /// </summary>
        TextBox Box(int i) => (TextBox)control.Controls["byte" + i];

        [Fact]
        public void AddressSetOrTypedIsReadBackAndRaised()
        {
            control.IPAddress = "10.1.2.3";
            Assert.Equal("10.1.2.3", control.IPAddress);
            Assert.Equal("10.1.2.3", control.ToString());
            Assert.Equal("10.1.2.3", raised);
            Assert.Equal("2", Box(2).Text);
            // Writing into one box rebuilds the address from all four boxes and raises the event
            // again.
            Box(3).Text = "40";
            Assert.Equal("10.1.2.40", raised);
            Assert.Equal("10.1.2.40", control.IPAddress);
        }

        [Fact]
        public void InvalidAddressIsIgnoredAndBoxOver255Becomes255()
        {
            control.IPAddress = "10.1.2.3";
            raised = null;
            // An octet over 255 and a three-part address are both rejected: the old address stays
            // and no event is raised.
            control.IPAddress = "256.1.1.1";
            control.IPAddress = "1.2.3";
            Assert.Null(raised);
            Assert.Equal("10.1.2.3", control.IPAddress);
            Box(0).Text = "300";
            Assert.Equal("255", Box(0).Text);
            Assert.Equal("255.1.2.3", control.IPAddress);
        }
    }
}
