// Stand-in for VBA.Collection, a type of the VBA runtime that the DorvoTec interop names as the
// return type of ReturnLineItems. Nothing calls its members, so it is left bare.
namespace VBA
{
    public interface Collection
    {
    }
}
