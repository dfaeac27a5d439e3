// Stand-in for the script control: some files of 001_COMERCIAL import it under the name of its
// interop assembly, Interop.MSScriptControl; the same control is found there.
namespace Interop.MSScriptControl
{
    public class ScriptControl : global::MSScriptControl.ScriptControl
    {
    }
}
