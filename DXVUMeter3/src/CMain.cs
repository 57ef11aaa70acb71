namespace DXVUMeter3 {
    using System.Runtime.InteropServices;

    /// <summary>
    /// Coclass interface of the inner class: the default interface's GUID, and new on it makes a
    /// CMainClass.
    /// </summary>
    [GuidAttribute("DDDE2665-2AB9-48F8-87E5-79D24A0ACAB1")]
    [ComImport()]
    [CoClassAttribute(typeof(CMainClass))]
    public interface CMain : _CMain, __CMain_Event {
    }
}
