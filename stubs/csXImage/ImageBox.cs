// Stand-in for the csXImage ActiveX control, which is outside code and not available here, and
// for the part COM plays in creating it. The control keeps each value set on it. No image is
// loaded and no scanner exists here, so the counts, HasXMP, DeskewAngle and TwainMICRHandle stay
// 0 or false; FFO_HasContactInfo is true once any FFO_Ci field holds text.
namespace csXImage {
  using System;
  using System.Reflection;
  using System.Runtime.InteropServices;
  using System.Windows.Forms;


  [Guid("cf62dab8-859c-4a8a-8226-4bcf75a239af")]
  public class ImageBox : IImageBox {
    public bool TextFontBold { get; set; }
    public bool TextFontItalic { get; set; }
    public double BlankBorder { get; set; }
    public bool TwainAutoBorder { get; set; }
    public int HTTPTimeout { get; set; }
    public bool FFO_Marked { get; set; }
    public bool FFO_MarkedDefined { get; set; }
    public string FFO_CiAdrExtAdr { get; set; }
    public string FFO_CiAdrCity { get; set; }
    public string FFO_CiAdrRegion { get; set; }
    public string FFO_CiAdrCtry { get; set; }
    public string FFO_CiAdrPcode { get; set; }
    public string FFO_CiTelWork { get; set; }
    public string FFO_CiEmailWork { get; set; }
    public string FFO_CiUrlWork { get; set; }
    public bool FFO_HasContactInfo {
      get {
        foreach (string field in new[] { FFO_CiAdrExtAdr, FFO_CiAdrCity, FFO_CiAdrRegion, FFO_CiAdrCtry,
                                         FFO_CiAdrPcode, FFO_CiTelWork, FFO_CiEmailWork, FFO_CiUrlWork })
          if (!string.IsNullOrEmpty(field)) return true;
        return false;
      }
    }
    public string FFO_IntellectualGenre { get; set; }
    public string FFO_RightsUsageTerms { get; set; }
    public int FFO_SceneCount { get; }
    public int FFO_SubjectCodeCount { get; }
    public bool HasXMP { get; }
    public bool KeepXMP { get; set; }
    public bool XMPPriority { get; set; }
    public bool MouseSelectToEdge { get; set; }
    public string PDFTitle { get; set; }
    public string PDFSubject { get; set; }
    public string PDFAuthor { get; set; }
    public string PDFKeywords { get; set; }
    public double DeskewAngle { get; }
    public int DeskewMaxAngle { get; set; }
    public bool DetectBorderWhite { get; set; }
    public string XP_Title { get; set; }
    public string XP_Comments { get; set; }
    public string XP_Keywords { get; set; }
    public string XP_Author { get; set; }
    public string XP_Subject { get; set; }
    public bool TwainMICREnabled { get; set; }
    public int TwainMICRHandle { get; }
    public bool DragDropActive { get; set; }

    /// <summary>
    /// Does COM's part for a host under Mono, whose AxHost never creates the control: creates the
    /// class registered under the host's CLSID, stores it where GetOcx() reads it and calls the
    /// host's AttachInterfaces. Don't dispose the host afterwards: AxHost.Dispose(true) would call
    /// Marshal.ReleaseComObject on this control, which is no COM object.
    /// </summary>
    public static ImageBox Activate(AxHost host) {
      const BindingFlags Private = BindingFlags.NonPublic | BindingFlags.Instance;
      if ((Guid)typeof(AxHost).GetField("clsid", Private).GetValue(host) != typeof(ImageBox).GUID)
        throw new COMException("Class not registered", unchecked((int)0x80040154));
      ImageBox control = new ImageBox();
      typeof(AxHost).GetField("instance", Private).SetValue(host, control);
      typeof(AxHost).GetMethod("AttachInterfaces", Private).Invoke(host, null);
      return control;
    }
  }
}
