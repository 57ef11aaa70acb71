// Stand-in for DirectXEvent8 of the DirectX 8 for Visual Basic type library, which is not to be
// had here: a plain interface written for this project from its callers, not the vendor's code.
namespace DxVBLibA
{
    public interface DirectXEvent8
    {
        void DXCallback(int eventid);
    }
}
