namespace SFrmAXLib70
{
    /// <summary>
    /// Coclass interface of the control: the dispatch interface together with its events, created
    /// as SFrmAX70Class.
    /// </summary>
    [System.Runtime.InteropServices.Guid("FAB6D160-2767-4992-A294-D3565810F7DA")]
    [System.Runtime.InteropServices.CoClass(typeof(SFrmAX70Class))]
    [System.Runtime.InteropServices.ComImport]
    public interface SFrmAX70 : _DSFrmAX, _DSFrmAXEvents_Event
    {
    }
}
