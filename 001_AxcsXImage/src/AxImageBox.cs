/*
 * Exposes the properties of a hosted ActiveX imaging control to Windows Forms code through AxHost.
 * The properties cover font style, border and deskew settings, TWAIN scanning options, file
 * metadata fields, PDF and XP text fields, and XMP handling. Every property follows one pattern:
 * it checks the ocx reference and throws InvalidActiveXStateException when that reference is null,
 * naming the property and whether a get or a set was tried. Otherwise it reads or writes the
 * member of ocx with the same name. Nothing is stored in this partial class, so each read shows
 * the control's current state. Each property carries a DispId giving its COM dispatch identifier.
 */
namespace AxcsXImage {
  using System.Runtime.InteropServices;
  using System.ComponentModel;
  using System.Drawing;
  using System.Windows.Forms;


  public partial class AxImageBox : AxHost {

    /// <summary>Returns true if the current font is bold</summary>
    [DispId(374)]
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    public virtual bool TextFontBold{
      // The null check runs before any access to ocx. Use of the property while ocx is null
      // therefore reports the property name and the access kind, instead of failing with a bare
      // NullReferenceException.
      get{ if (ocx==null) throw new InvalidActiveXStateException("TextFontBold", ActiveXInvokeKind.PropertyGet); 
        // The value is fetched from the control on every read, and this class keeps no cached
        // copy. Two reads in a row can differ if the control changes state between them.
        return (bool)(ocx.TextFontBold);
      }
      // The setter passes PropertySet rather than PropertyGet, so the exception tells a failed
      // write apart from a failed read of the same property.
      set{ if (ocx==null) throw new InvalidActiveXStateException("TextFontBold", ActiveXInvokeKind.PropertySet);
        // The value goes on unchanged. This wrapper does no validation, so either bool reaches the
        // control.
        ocx.TextFontBold = value;
      }
    }

    /// <summary>Returns true if the current font is italic</summary>
    [DispId(375)]
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    public virtual bool TextFontItalic{
      get{ if (ocx==null) throw new InvalidActiveXStateException("TextFontItalic", ActiveXInvokeKind.PropertyGet); 
        return (bool)(ocx.TextFontItalic);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("TextFontItalic", ActiveXInvokeKind.PropertySet);
        // Bold and italic are separate members on the control and are written on their own.
        // Setting one here leaves the other untouched.
        ocx.TextFontItalic = value;
      }
    }

    /// <summary>
    /// Browsable(false) keeps the property out of the Properties window.
    /// DesignerSerializationVisibility.Hidden stops the forms designer from writing its value into
    /// generated setup code. Because of both, neither design-time path calls the getter, which
    /// would throw while ocx is null.
    /// </summary>
    [DispId(376)]
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    public virtual double BlankBorder{
      // The result is cast to double and returned. This wrapper checks neither range nor sign, so
      // whatever the control reports is what the caller sees.
      get{ if (ocx==null) throw new InvalidActiveXStateException("BlankBorder", ActiveXInvokeKind.PropertyGet); 
        return (double)(ocx.BlankBorder);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("BlankBorder", ActiveXInvokeKind.PropertySet);
        // Any double, including zero, negative values or NaN, is forwarded as is. How such values
        // are treated is left entirely to the control.
        ocx.BlankBorder = value;
      }
    }

    /// <summary>
    /// This property lists its attributes in a different order from its neighbours. Order has no
    /// effect on attributes in C#, so it behaves exactly like the others.
    /// </summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(377)]
    public virtual bool TwainAutoBorder{
      get{ if (ocx==null) throw new InvalidActiveXStateException("TwainAutoBorder", ActiveXInvokeKind.PropertyGet); 
        return (bool)(ocx.TwainAutoBorder);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("TwainAutoBorder", ActiveXInvokeKind.PropertySet);
        ocx.TwainAutoBorder = value;
      }
    }

    /// <summary>
    /// The int goes through unchanged in both directions. The unit and the allowed range are not
    /// set anywhere in this class.
    /// </summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(383)]
    public virtual int HTTPTimeout{
      get{ if (ocx==null) throw new InvalidActiveXStateException("HTTPTimeout", ActiveXInvokeKind.PropertyGet); 
        return (int)(ocx.HTTPTimeout);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("HTTPTimeout", ActiveXInvokeKind.PropertySet);
        // Zero and negative values are forwarded without any check, just like positive ones.
        ocx.HTTPTimeout = value;
      }
    }

    /// <summary>
    /// FFO_Marked and the FFO_MarkedDefined property below map to two separate control members.
    /// This class never links them, so writing one leaves the other as the control holds it.
    /// </summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(384)]
    public virtual bool FFO_Marked{
      get{ if (ocx==null) throw new InvalidActiveXStateException("FFO_Marked", ActiveXInvokeKind.PropertyGet); 
        return (bool)(ocx.FFO_Marked);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("FFO_Marked", ActiveXInvokeKind.PropertySet);
        ocx.FFO_Marked = value;
      }
    }

    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(385)]
    public virtual bool FFO_MarkedDefined{
      get{ if (ocx==null) throw new InvalidActiveXStateException("FFO_MarkedDefined", ActiveXInvokeKind.PropertyGet); 
        return (bool)(ocx.FFO_MarkedDefined);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("FFO_MarkedDefined", ActiveXInvokeKind.PropertySet);
        ocx.FFO_MarkedDefined = value;
      }
    }

    /// <summary>External 'ContactInfo/Address'</summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(386)]
    public virtual string FFO_CiAdrExtAdr{
      // The string result is cast from what the control returns. A null or empty string passes
      // through in either direction with no substitution or trimming.
      get{ if (ocx==null) throw new InvalidActiveXStateException("FFO_CiAdrExtAdr", ActiveXInvokeKind.PropertyGet); 
        return (string)(ocx.FFO_CiAdrExtAdr);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("FFO_CiAdrExtAdr", ActiveXInvokeKind.PropertySet);
        // Assigning null is not rejected here; it reaches the control unchanged.
        ocx.FFO_CiAdrExtAdr = value;
      }
    }

    /// <summary>'Address city' information</summary>
    [DispId(387)]
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    public virtual string FFO_CiAdrCity{
      // The contact fields from here through FFO_CiUrlWork are independent get/set pairs. Writing
      // any of them does nothing to FFO_HasContactInfo in this class, since that flag is read only
      // and comes from the control.
      get{ if (ocx==null) throw new InvalidActiveXStateException("FFO_CiAdrCity", ActiveXInvokeKind.PropertyGet); 
        return (string)(ocx.FFO_CiAdrCity);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("FFO_CiAdrCity", ActiveXInvokeKind.PropertySet);
        ocx.FFO_CiAdrCity = value;
      }
    }

    /// <summary>'Region'-part of the address</summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(388)]
    public virtual string FFO_CiAdrRegion{
      get{ if (ocx==null) throw new InvalidActiveXStateException("FFO_CiAdrRegion", ActiveXInvokeKind.PropertyGet); 
        return (string)(ocx.FFO_CiAdrRegion);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("FFO_CiAdrRegion", ActiveXInvokeKind.PropertySet);
        ocx.FFO_CiAdrRegion = value;
      }
    }

    /// <summary>the 'Country'-part of the address</summary>
    [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), BrowsableAttribute(false)]
    [DispId(389)]
    public virtual string FFO_CiAdrCtry{
      get{ if (ocx==null) throw new InvalidActiveXStateException("FFO_CiAdrCtry", ActiveXInvokeKind.PropertyGet); 
        return (string)(ocx.FFO_CiAdrCtry);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("FFO_CiAdrCtry", ActiveXInvokeKind.PropertySet);
        ocx.FFO_CiAdrCtry = value;
      }
    }

    /// <summary>the 'PostalCode' of the address</summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(390)]
    public virtual string FFO_CiAdrPcode{
      get{ if (ocx==null) throw new InvalidActiveXStateException("FFO_CiAdrPcode", ActiveXInvokeKind.PropertyGet); 
        return (string)(ocx.FFO_CiAdrPcode);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("FFO_CiAdrPcode", ActiveXInvokeKind.PropertySet);
        ocx.FFO_CiAdrPcode = value;
      }
    }

    /// <summary>the phone number for the work place</summary>
    [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), BrowsableAttribute(false)]
    [DispId(391)]
    public virtual string FFO_CiTelWork{
      get{ if (ocx==null) throw new InvalidActiveXStateException("FFO_CiTelWork", ActiveXInvokeKind.PropertyGet); 
        return (string)(ocx.FFO_CiTelWork);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("FFO_CiTelWork", ActiveXInvokeKind.PropertySet);
        ocx.FFO_CiTelWork = value;
      }
    }

    /// <summary>'EmailWork' from the ContactInfo package</summary>
    [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), BrowsableAttribute(false)]
    [DispId(392)]
    public virtual string FFO_CiEmailWork{
      get{ if (ocx==null) throw new InvalidActiveXStateException("FFO_CiEmailWork", ActiveXInvokeKind.PropertyGet); 
        return (string)(ocx.FFO_CiEmailWork);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("FFO_CiEmailWork", ActiveXInvokeKind.PropertySet);
        ocx.FFO_CiEmailWork = value;
      }
    }

    /// <summary>'Work Url' from the ContactInfo package</summary>
    [DispId(393)]
    [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), BrowsableAttribute(false)]
    public virtual string FFO_CiUrlWork{
      get{ if (ocx==null) throw new InvalidActiveXStateException("FFO_CiUrlWork", ActiveXInvokeKind.PropertyGet); 
        return (string)(ocx.FFO_CiUrlWork);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("FFO_CiUrlWork", ActiveXInvokeKind.PropertySet);
        ocx.FFO_CiUrlWork = value;
      }
    }

    /// <summary>Does the file contain ContactInfo-Information</summary>
    [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), BrowsableAttribute(false)]
    [DispId(394)]
    public virtual bool FFO_HasContactInfo{
      // Only a getter is defined, so code that assigns this property fails to compile. The flag's
      // value comes solely from the control.
      get{ if (ocx==null) throw new InvalidActiveXStateException("FFO_HasContactInfo", ActiveXInvokeKind.PropertyGet); 
        return (bool)(ocx.FFO_HasContactInfo);
      }
    }

    /// <summary>
    /// This is the same string pass-through as the contact fields. Null and empty values are
    /// forwarded without checks.
    /// </summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(395)]
    public virtual string FFO_IntellectualGenre{
      get{ if (ocx==null) throw new InvalidActiveXStateException("FFO_IntellectualGenre", ActiveXInvokeKind.PropertyGet); 
        return (string)(ocx.FFO_IntellectualGenre);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("FFO_IntellectualGenre", ActiveXInvokeKind.PropertySet);
        ocx.FFO_IntellectualGenre = value;
      }
    }

    /// <summary>Usage rights of the image for example copyright-free</summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(396)]
    public virtual string FFO_RightsUsageTerms{
      // The text is handed over verbatim. No format or length is enforced on this side.
      get{ if (ocx==null) throw new InvalidActiveXStateException("FFO_RightsUsageTerms", ActiveXInvokeKind.PropertyGet); 
        return (string)(ocx.FFO_RightsUsageTerms);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("FFO_RightsUsageTerms", ActiveXInvokeKind.PropertySet);
        ocx.FFO_RightsUsageTerms = value;
      }
    }

    /// <summary>Scene information</summary>
    [DispId(398)]
    [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), BrowsableAttribute(false)]
    public virtual int FFO_SceneCount{
      // Only a getter exists. The count comes from the control and is returned as is, including
      // zero.
      get{ if (ocx==null) throw new InvalidActiveXStateException("FFO_SceneCount", ActiveXInvokeKind.PropertyGet); 
        return (int)(ocx.FFO_SceneCount);
      }
    }

    /// <summary>subject codes</summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(404)]
    public virtual int FFO_SubjectCodeCount{
      // This is also read only, and the int from the control is returned without adjustment.
      get{ if (ocx==null) throw new InvalidActiveXStateException("FFO_SubjectCodeCount", ActiveXInvokeKind.PropertyGet); 
        return (int)(ocx.FFO_SubjectCodeCount);
      }
    }

    /// <summary>the image has XMP data (do not change)</summary>
    [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), BrowsableAttribute(false)]
    [DispId(409)]
    public virtual bool HasXMP{
      // The absence of a setter enforces the "do not change" note: assigning HasXMP does not
      // compile.
      get{ if (ocx==null) throw new InvalidActiveXStateException("HasXMP", ActiveXInvokeKind.PropertyGet); 
        return (bool)(ocx.HasXMP);
      }
    }

    /// <summary>Should we keep xmp information that was loaded during saving to file</summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(410)]
    public virtual bool KeepXMP{
      // KeepXMP is read and written separately from HasXMP. This class never checks one against
      // the other, so it can be set true when HasXMP is false.
      get{ if (ocx==null) throw new InvalidActiveXStateException("KeepXMP", ActiveXInvokeKind.PropertyGet); 
        return (bool)(ocx.KeepXMP);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("KeepXMP", ActiveXInvokeKind.PropertySet);
        ocx.KeepXMP = value;
      }
    }

    /// <summary>Is the section containing XMP-information of top-level priority in the file</summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(411)]
    public virtual bool XMPPriority{
      // The setting is forwarded as given, with no dependency on HasXMP or KeepXMP enforced here.
      get{ if (ocx==null) throw new InvalidActiveXStateException("XMPPriority", ActiveXInvokeKind.PropertyGet); 
        return (bool)(ocx.XMPPriority);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("XMPPriority", ActiveXInvokeKind.PropertySet);
        ocx.XMPPriority = value;
      }
    }

    /// <summary>Select up to the image edge without border detection</summary>
    [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), BrowsableAttribute(false)]
    [DispId(412)]
    public virtual bool MouseSelectToEdge{
      // The bool is passed straight through, and nothing here changes other selection settings
      // when it is written.
      get{ if (ocx==null) throw new InvalidActiveXStateException("MouseSelectToEdge", ActiveXInvokeKind.PropertyGet); 
        return (bool)(ocx.MouseSelectToEdge);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("MouseSelectToEdge", ActiveXInvokeKind.PropertySet);
        ocx.MouseSelectToEdge = value;
      }
    }

    /// <summary>PDF title</summary>
    [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), BrowsableAttribute(false)]
    [DispId(413)]
    public virtual string PDFTitle{
      // The four PDF properties are separate strings with consecutive DispIds from 413 to 416.
      // Each one is read and written on its own, with no combined update.
      get{ if (ocx==null) throw new InvalidActiveXStateException("PDFTitle", ActiveXInvokeKind.PropertyGet); 
        return (string)(ocx.PDFTitle);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("PDFTitle", ActiveXInvokeKind.PropertySet);
        ocx.PDFTitle = value;
      }
    }

    /// <summary>PDF Subject</summary>
    [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), BrowsableAttribute(false)]
    [DispId(414)]
    public virtual string PDFSubject{
      get{ if (ocx==null) throw new InvalidActiveXStateException("PDFSubject", ActiveXInvokeKind.PropertyGet); 
        return (string)(ocx.PDFSubject);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("PDFSubject", ActiveXInvokeKind.PropertySet);
        ocx.PDFSubject = value;
      }
    }

    /// <summary>PDF Author</summary>
    [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), BrowsableAttribute(false)]
    [DispId(415)]
    public virtual string PDFAuthor{
      // Like the other PDF fields, the author string is returned exactly as the control supplies
      // it, null included.
      get{ if (ocx==null) throw new InvalidActiveXStateException("PDFAuthor", ActiveXInvokeKind.PropertyGet); 
        return (string)(ocx.PDFAuthor);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("PDFAuthor", ActiveXInvokeKind.PropertySet);
        ocx.PDFAuthor = value;
      }
    }

    /// <summary>PDF Keywords</summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(416)]
    public virtual string PDFKeywords{
      get{ if (ocx==null) throw new InvalidActiveXStateException("PDFKeywords", ActiveXInvokeKind.PropertyGet); 
        return (string)(ocx.PDFKeywords);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("PDFKeywords", ActiveXInvokeKind.PropertySet);
        ocx.PDFKeywords = value;
      }
    }

    /// <summary>Current deskew angle in degree</summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(417)]
    public virtual double DeskewAngle{
      // The reported angle is a double, while DeskewMaxAngle below is an int. In C# a comparison
      // between them converts the int to double. For example, an angle of 2.5 against a maximum of
      // 10 compares 2.5 with 10.0.
      get{ if (ocx==null) throw new InvalidActiveXStateException("DeskewAngle", ActiveXInvokeKind.PropertyGet); 
        return (double)(ocx.DeskewAngle);
      }
    }

    /// <summary>maximum deskew angle in degree</summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(419)]
    public virtual int DeskewMaxAngle{
      // The int from the control is returned without a range check.
      get{ if (ocx==null) throw new InvalidActiveXStateException("DeskewMaxAngle", ActiveXInvokeKind.PropertyGet); 
        return (int)(ocx.DeskewMaxAngle);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("DeskewMaxAngle", ActiveXInvokeKind.PropertySet);
        // No check ties this value to DeskewAngle. Any int, including zero or a negative number,
        // is forwarded.
        ocx.DeskewMaxAngle = value;
      }
    }

    /// <summary>Is the border and the bounding box of the image white</summary>
    [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), BrowsableAttribute(false)]
    [DispId(422)]
    public virtual bool DetectBorderWhite{
      // The bool is read from and written to the control directly, with no effect on other border
      // settings in this class.
      get{ if (ocx==null) throw new InvalidActiveXStateException("DetectBorderWhite", ActiveXInvokeKind.PropertyGet); 
        return (bool)(ocx.DetectBorderWhite);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("DetectBorderWhite", ActiveXInvokeKind.PropertySet);
        ocx.DetectBorderWhite = value;
      }
    }

    /// <summary>XP-Title.</summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(424)]
    public virtual string XP_Title{
      // The five XP properties use consecutive DispIds from 424 to 428. Each is a separate string
      // pass-through with no shared state.
      get{ if (ocx==null) throw new InvalidActiveXStateException("XP_Title", ActiveXInvokeKind.PropertyGet); 
        return (string)(ocx.XP_Title);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("XP_Title", ActiveXInvokeKind.PropertySet);
        ocx.XP_Title = value;
      }
    }

    /// <summary>XP-Comment.</summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(425)]
    public virtual string XP_Comments{
      get{ if (ocx==null) throw new InvalidActiveXStateException("XP_Comments", ActiveXInvokeKind.PropertyGet); 
        return (string)(ocx.XP_Comments);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("XP_Comments", ActiveXInvokeKind.PropertySet);
        ocx.XP_Comments = value;
      }
    }

    /// <summary>XP-Keywords.</summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(426)]
    public virtual string XP_Keywords{
      // The keyword text is passed as one string. This wrapper does no splitting or joining of
      // separate keywords.
      get{ if (ocx==null) throw new InvalidActiveXStateException("XP_Keywords", ActiveXInvokeKind.PropertyGet); 
        return (string)(ocx.XP_Keywords);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("XP_Keywords", ActiveXInvokeKind.PropertySet);
        ocx.XP_Keywords = value;
      }
    }

    /// <summary>XP-Author.</summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(427)]
    public virtual string XP_Author{
      get{ if (ocx==null) throw new InvalidActiveXStateException("XP_Author", ActiveXInvokeKind.PropertyGet); 
        return (string)(ocx.XP_Author);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("XP_Author", ActiveXInvokeKind.PropertySet);
        ocx.XP_Author = value;
      }
    }

    /// <summary>XP-Subject.</summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(428)]
    public virtual string XP_Subject{
      // As with the other XP fields, null and empty strings are forwarded unchanged in both
      // directions.
      get{ if (ocx==null) throw new InvalidActiveXStateException("XP_Subject", ActiveXInvokeKind.PropertyGet); 
        return (string)(ocx.XP_Subject);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("XP_Subject", ActiveXInvokeKind.PropertySet);
        ocx.XP_Subject = value;
      }
    }

    /// <summary>If no MICR code-line is present in the selected TWAIN Im-
    /// age-Data-Source, the scanner software will try to emulate such a hardware device.
    /// </summary>
    [DispId(430)]
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    public virtual bool TwainMICREnabled{
      // The flag is passed to the control unchanged. This class does not check that a TWAIN source
      // is selected before the flag is read or written.
      get{ if (ocx==null) throw new InvalidActiveXStateException("TwainMICREnabled", ActiveXInvokeKind.PropertyGet); 
        return (bool)(ocx.TwainMICREnabled);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("TwainMICREnabled", ActiveXInvokeKind.PropertySet);
        ocx.TwainMICREnabled = value;
      }
    }

    /// <summary>
    /// Only a getter is defined. The int is returned as the control gives it, and nothing in this
    /// class reads or uses it further.
    /// </summary>
    [BrowsableAttribute(false),DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(431)]
    public virtual int TwainMICRHandle{
      get{ if (ocx==null) throw new InvalidActiveXStateException("TwainMICRHandle", ActiveXInvokeKind.PropertyGet); 
        return (int)(ocx.TwainMICRHandle);
      }
    }

    /// <summary>Should drag and drop operations be handled inside the control</summary>
    [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
    [DispId(432)]
    public virtual bool DragDropActive{
      // DragDropActive is the only property here without Browsable(false), so it appears in the
      // Properties window while still being kept out of designer serialization. Showing its value
      // there calls this getter, which throws whenever ocx is null.
      get{ if (ocx==null) throw new InvalidActiveXStateException("DragDropActive", ActiveXInvokeKind.PropertyGet); 
        return (bool)(ocx.DragDropActive);
      }
      set{ if (ocx==null) throw new InvalidActiveXStateException("DragDropActive", ActiveXInvokeKind.PropertySet);
        // The flag is forwarded unchanged. Whether the control then handles drag and drop itself
        // is decided inside the control, not by this class.
        ocx.DragDropActive = value;
      }
    }
  }
}
