/*
 * Receives the COM control's HotSyncStatus callback and forwards it, wrapped with its two
 * integers, to the owning AxSFrmAX70 wrapper.
 */
namespace AxSFrmAXLib70{
  using System.Runtime.InteropServices;
  /**
   * Implements _DSFrmAXEvents for AxSFrmAX70
   */
  [ClassInterface(ClassInterfaceType.None)]
  public class AxSFrmAX70EventMulticaster : SFrmAXLib70._DSFrmAXEvents {
    
    private AxSFrmAX70 parent;
    
    public AxSFrmAX70EventMulticaster(AxSFrmAX70 parent) {
      this.parent = parent;
    }
    
    public virtual void HotSyncStatus(int statusCode, int param) {
      _DSFrmAXEvents_HotSyncStatusEvent e = new _DSFrmAXEvents_HotSyncStatusEvent(statusCode, param);
      // Passes the wrapper as sender, so handlers see the control, not this multicaster.
      this.parent.RaiseOnHotSyncStatus(parent, e);
    }
  }
}
