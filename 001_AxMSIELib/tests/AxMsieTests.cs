/*
 * Checks that an AxMsie with no attached control throws InvalidActiveXStateException when
 * MSInfoView is read or set and when MSInfoRefresh is called, and that the exception text names
 * MSInfoRefresh.
 */
using System.Windows.Forms;
using Xunit;

namespace AxMSIELib.Tests {

    public class AxMsieTests {

        [Fact]
        public void MembersOfAnUnattachedControlThrowInvalidActiveXState() {
            AxMsie msie = new AxMsie();
            // Exists only because MSInfoRefresh takes it by ref; the test never checks its value
            // afterwards.
            int cancel = 0;

            Assert.Throws<AxHost.InvalidActiveXStateException>(() => msie.MSInfoView);
            Assert.Throws<AxHost.InvalidActiveXStateException>(() => msie.MSInfoView = 1);
            AxHost.InvalidActiveXStateException ex = Assert.Throws<AxHost.InvalidActiveXStateException>(() => msie.MSInfoRefresh(true, ref cancel));
            Assert.Contains("MSInfoRefresh", ex.ToString());
        }
    }
}
