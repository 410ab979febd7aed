// Stand-in for MSIELib, the interop assembly made from the wrapped ActiveX control's type library,
// which can't be had here. It holds the two interfaces AxMSIELib.AxMsie uses, with only the
// members that AxMsie calls; nothing implements them, since there is no control to attach.
namespace MSIELib {

    public interface _DMsie {

        int MSInfoView { get; set; }

        void AboutBox();

        int MSInfoGetData(int dwMSInfoView, ref int pBuffer, int dwLength);

        void MSInfoUpdateView();

        void MSInfoCopy();

        void MSInfoSelectAll();

        bool MSInfoLoadFile(string szFileName);

        void MSInfoRefresh(bool fForSave, ref int pCancel);
    }

    /// <summary>
    /// The control's event interface; AxMsieEventMulticaster handles none of its events.
    /// </summary>
    public interface _DMsieEvents {
    }
}
