namespace AxcsXImage {
  using System.Windows.Forms;


  public partial class AxImageBox : AxHost {

    // Stays null until the control has been created and AttachInterfaces has run.
    private csXImage.IImageBox ocx;

    /// <summary>Hosts the csXImage control, which AxHost creates from this CLSID</summary>
    public AxImageBox() : base("cf62dab8-859c-4a8a-8226-4bcf75a239af") {
    }

    /// <summary>Takes the control's interface once the control has been created</summary>
    protected override void AttachInterfaces() {
      this.ocx = (csXImage.IImageBox)(this.GetOcx());
    }
  }
}
