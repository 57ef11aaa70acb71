namespace DXVUMeter3
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Coclass interface of the control: the default interface's GUID, and new on it makes a
    /// dxVU3Class.
    /// </summary>
    [ComImport, Guid("E6A90292-040E-4CC7-85A6-7D3325260991"), CoClass(typeof(dxVU3Class))]
    public interface dxVU3 : _dxVU3, __dxVU3_Event
    {
    }
}
