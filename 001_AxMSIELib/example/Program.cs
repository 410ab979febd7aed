using System;
using System.Windows.Forms;

namespace AxMsieExample {

    /// <summary>
    /// Creates an AxMsie and calls each of its members, printing what comes back. Without an
    /// attached control every member throws InvalidActiveXStateException, which is printed too.
    /// </summary>
    public class Program {

        public static void Main() {
            AxMSIELib.AxMsie msie = new AxMSIELib.AxMsie();
            int buffer = 0;
            int cancel = 0;
            Call("MSInfoView (get)", () => msie.MSInfoView);
            Call("MSInfoView (set)", () => { msie.MSInfoView = 1; return null; });
            Call("AboutBox", () => { msie.AboutBox(); return null; });
            Call("MSInfoGetData", () => msie.MSInfoGetData(1, ref buffer, 4));
            Call("MSInfoUpdateView", () => { msie.MSInfoUpdateView(); return null; });
            Call("MSInfoCopy", () => { msie.MSInfoCopy(); return null; });
            Call("MSInfoSelectAll", () => { msie.MSInfoSelectAll(); return null; });
            Call("MSInfoLoadFile", () => msie.MSInfoLoadFile("report.nfo"));
            Call("MSInfoRefresh", () => { msie.MSInfoRefresh(false, ref cancel); return null; });
        }

        static void Call(string name, Func<object> member) {
            try {
                Console.WriteLine(name + ": returned " + (member() ?? "nothing"));
            }
            catch (AxHost.InvalidActiveXStateException ex) {
                // ToString names the member and how it was invoked.
                Console.WriteLine(name + ": threw InvalidActiveXStateException (" + ex + ")");
            }
        }
    }
}
