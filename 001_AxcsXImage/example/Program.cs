/*
 * Shows the wrapper's life cycle: reading a property before a control is attached fails, then
 * ImageBox.Activate attaches a control, and values set through the wrapper read back.
 */
namespace AxcsXImageExample {
  using System;
  using System.Windows.Forms;
  using AxcsXImage;


  // Hosts the csXImage control the way a program does, with the stand-in doing COM's part.
  public static class Program {

    public static void Main() {
      AxImageBox imageBox = new AxImageBox();
      try {
        // No control is behind the wrapper yet, so this read throws instead of printing.
        Console.WriteLine(imageBox.PDFTitle);
      } catch (AxHost.InvalidActiveXStateException ex) {
        Console.WriteLine("Before the control exists: " + ex);
      }

      csXImage.ImageBox.Activate(imageBox);
      imageBox.PDFTitle = "Quarterly report";
      imageBox.XP_Author = "Accounts office";
      imageBox.DeskewMaxAngle = 10;
      imageBox.TextFontBold = true;
      imageBox.FFO_CiAdrCity = "Milano";

      Console.WriteLine("PDFTitle           = " + imageBox.PDFTitle);
      Console.WriteLine("XP_Author          = " + imageBox.XP_Author);
      Console.WriteLine("DeskewMaxAngle     = " + imageBox.DeskewMaxAngle);
      Console.WriteLine("TextFontBold       = " + imageBox.TextFontBold);
      Console.WriteLine("FFO_CiAdrCity      = " + imageBox.FFO_CiAdrCity);
      // Prints True, since FFO_CiAdrCity was given text above.
      Console.WriteLine("FFO_HasContactInfo = " + imageBox.FFO_HasContactInfo);
    }
  }
}
