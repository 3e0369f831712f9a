using System;
using System.Windows.Forms;

namespace AxEasyPrint {
  /// <summary>
  /// Hosts the PrintCell ActiveX control on a Windows Form, typed through EasyPrint._PrintCell.
  /// Until AttachInterfaces has filled ocx, the control has no interface to call.
  /// </summary>
  [AxHost.Clsid("{5512af7b-4fee-4e70-9bd2-96b1ed44bdc0}")]
  public class AxPrintCell : AxHost {
    private EasyPrint._PrintCell ocx;

    private AxPrintCellEventMulticaster eventMulticaster;

    private ConnectionPointCookie cookie;

    public AxPrintCell()
      : base("5512af7b-4fee-4e70-9bd2-96b1ed44bdc0") {
    }

    /// <summary>
    /// Connects the event sink; a control with no such connection point is ignored.
    /// </summary>
    protected override void CreateSink() {
      try {
        this.eventMulticaster = new AxPrintCellEventMulticaster(this);
        this.cookie = new ConnectionPointCookie(ocx, this.eventMulticaster, typeof(EasyPrint.__PrintCell));
      } catch (Exception) {
      }
    }

    protected override void DetachSink() {
      try {
        this.cookie.Disconnect();
      } catch (Exception) {
      }
    }

    protected override void AttachInterfaces() {
      try {
        this.ocx = (EasyPrint._PrintCell)this.GetOcx();
      } catch (Exception) {
      }
    }
  }
}
