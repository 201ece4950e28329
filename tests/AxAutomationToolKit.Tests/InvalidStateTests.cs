/*
 * Checks that wrappers never hosted, so with no BeginInit, Controls.Add or EndInit, throw
 * AxHost.InvalidActiveXStateException. Its text names the member and its kind: a method call, a
 * property read or a property write.
 */
using System;
using System.Windows.Forms;
using Xunit;

namespace AxAutomationToolKit.Tests
{
    public class InvalidStateTests
    {
        [Fact]
        public void MembersCalledBeforeTheControlExistsThrowNamingMemberAndKind()
        {
            var mbus = new AxActiveMbus();
            var button = new AxSPButton();

            // "Invoke" matches the method-call kind.
            var e = Assert.Throws<AxHost.InvalidActiveXStateException>(() => mbus.OpenPort());
            Assert.Contains("OpenPort", e.ToString());
            Assert.Contains("Invoke", e.ToString());

            e = Assert.Throws<AxHost.InvalidActiveXStateException>(() => mbus.StatusText);
            Assert.Contains("StatusText", e.ToString());
            Assert.Contains("PropertyGet", e.ToString());

            e = Assert.Throws<AxHost.InvalidActiveXStateException>(() => button.ToggleMode = true);
            Assert.Contains("ToggleMode", e.ToString());
            Assert.Contains("PropertySet", e.ToString());
        }
    }
}
