// Stand-in for the interop interface of the csXImage ActiveX control, which is outside code and
// not available here. It holds only the 39 properties that AxImageBox reads and writes, typed as
// the wrapper uses them.
namespace csXImage {

  public interface IImageBox {
    bool TextFontBold { get; set; }
    bool TextFontItalic { get; set; }
    double BlankBorder { get; set; }
    bool TwainAutoBorder { get; set; }
    int HTTPTimeout { get; set; }
    bool FFO_Marked { get; set; }
    bool FFO_MarkedDefined { get; set; }
    string FFO_CiAdrExtAdr { get; set; }
    string FFO_CiAdrCity { get; set; }
    string FFO_CiAdrRegion { get; set; }
    string FFO_CiAdrCtry { get; set; }
    string FFO_CiAdrPcode { get; set; }
    string FFO_CiTelWork { get; set; }
    string FFO_CiEmailWork { get; set; }
    string FFO_CiUrlWork { get; set; }
    bool FFO_HasContactInfo { get; }
    string FFO_IntellectualGenre { get; set; }
    string FFO_RightsUsageTerms { get; set; }
    int FFO_SceneCount { get; }
    int FFO_SubjectCodeCount { get; }
    bool HasXMP { get; }
    bool KeepXMP { get; set; }
    bool XMPPriority { get; set; }
    bool MouseSelectToEdge { get; set; }
    string PDFTitle { get; set; }
    string PDFSubject { get; set; }
    string PDFAuthor { get; set; }
    string PDFKeywords { get; set; }
    double DeskewAngle { get; }
    int DeskewMaxAngle { get; set; }
    bool DetectBorderWhite { get; set; }
    string XP_Title { get; set; }
    string XP_Comments { get; set; }
    string XP_Keywords { get; set; }
    string XP_Author { get; set; }
    string XP_Subject { get; set; }
    bool TwainMICREnabled { get; set; }
    int TwainMICRHandle { get; }
    bool DragDropActive { get; set; }
  }
}
