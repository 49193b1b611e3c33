using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace playerLib
{
    /// <summary>
    /// The coclass interface: Icontrol's methods with the player's events; New control() creates a controlClass.
    /// </summary>
    [ComImport, Guid("E5EA07AA-A22A-42A4-BD9E-3D6353D33BE9"), CoClass(typeof(controlClass))]
    public interface control : Icontrol, _IcontrolEvents_Event
    {
    }
}
