namespace AxSFrmAXLib70 {
  using System;
  using System.ComponentModel;
  using System.Runtime.InteropServices.ComTypes;
  using System.Windows.Forms;

  /// <summary>
  /// Windows Forms wrapper of the Satellite Forms control. AxHost does not run under Mono, so this
  /// is a plain Control that hosts the control object itself: it creates it by its ProgID, as COM
  /// would, forwards the table calls to it and advises an AxSFrmAX70EventMulticaster on its
  /// _DSFrmAXEvents connection point.
  /// </summary>
  [DesignTimeVisible(true)]
  public class AxSFrmAX70 : Control, ISupportInitialize {

    public const string ProgId = "SFrmAX.SFrmAXCtrl.70";

    private SFrmAXLib70._DSFrmAX ocx;
    private IConnectionPoint cookieConnectionPoint;
    private int cookie;

    public event _DSFrmAXEvents_HotSyncStatusEventHandler HotSyncStatus;

    /// <summary>
    /// The control has no window at run time: shown, it would cover the first tab header.
    /// </summary>
    public AxSFrmAX70() {
      this.Visible = false;
    }

    /// <summary>
    /// Persisted state of the control; the hosted control keeps none, so it is only held.
    /// </summary>
    [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    public AxHost.State OcxState { get; set; }

    public void BeginInit() {
    }

    public void EndInit() {
      this.CreateSink();
    }

    public virtual void CopyTableToPalmPilot(string pszFilename, string pszCreatorID, string pszSDDI_DllName, int dwCreateFlag, byte byVersionMajor, byte byVersionMinor) {
      this.CreateSink();
      this.ocx.CopyTableToPalmPilot(pszFilename, pszCreatorID, pszSDDI_DllName, dwCreateFlag, byVersionMajor, byVersionMinor);
    }

    public virtual void GetTableFromPalmPilot(string pszFilename, string pszCreatorID, string pszSDDI_DllName, int dwCreateFlag, byte byVersionMajor, byte byVersionMinor) {
      this.CreateSink();
      this.ocx.GetTableFromPalmPilot(pszFilename, pszCreatorID, pszSDDI_DllName, dwCreateFlag, byVersionMajor, byVersionMinor);
    }

    internal void RaiseOnHotSyncStatus(object sender, _DSFrmAXEvents_HotSyncStatusEvent e) {
      if (this.HotSyncStatus != null) {
        this.HotSyncStatus(sender, e);
      }
    }

    /// <summary>
    /// Creates the control object on first use and connects the event sink to it.
    /// </summary>
    private void CreateSink() {
      if (this.ocx != null) {
        return;
      }
      this.ocx = (SFrmAXLib70._DSFrmAX) Microsoft.VisualBasic.Interaction.CreateObject(ProgId, "");
      Guid events = typeof(SFrmAXLib70._DSFrmAXEvents).GUID;
      ((IConnectionPointContainer) this.ocx).FindConnectionPoint(ref events, out this.cookieConnectionPoint);
      this.cookieConnectionPoint.Advise(new AxSFrmAX70EventMulticaster(this), out this.cookie);
    }

    protected override void Dispose(bool disposing) {
      if (disposing && this.cookieConnectionPoint != null) {
        this.cookieConnectionPoint.Unadvise(this.cookie);
        this.cookieConnectionPoint = null;
      }
      base.Dispose(disposing);
    }
  }

  public delegate void _DSFrmAXEvents_HotSyncStatusEventHandler(object sender, _DSFrmAXEvents_HotSyncStatusEvent e);

  public class _DSFrmAXEvents_HotSyncStatusEvent {
    public int statusCode;
    public int param;

    public _DSFrmAXEvents_HotSyncStatusEvent(int statusCode, int param) {
      this.statusCode = statusCode;
      this.param = param;
    }
  }
}
