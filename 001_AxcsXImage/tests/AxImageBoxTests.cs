/*
 * Uses reflection over every public property that AxImageBox declares to check three things:
 * writes reach the attached control and read back, read-only values come from the control, and any
 * access before activation throws AxHost.InvalidActiveXStateException naming the property and
 * whether it was a get or a set.
 */
namespace AxcsXImage.Tests {
  using System;
  using System.Collections.Generic;
  using System.Linq;
  using System.Reflection;
  using System.Windows.Forms;
  using Xunit;


  public class AxImageBoxTests {

    /// <summary>
    /// DeclaredOnly leaves out the properties inherited from AxHost, so the theories cover only the
    /// wrapper's own properties.
    /// </summary>
    static readonly PropertyInfo[] Wrapped =
      typeof(AxImageBox).GetProperties(BindingFlags.Public | BindingFlags.Instance | BindingFlags.DeclaredOnly);

    public static IEnumerable<object[]> Writable() {
      return Wrapped.Where(p => p.CanWrite).Select(p => new object[] { p.Name });
    }

    public static IEnumerable<object[]> All() {
      return Wrapped.Select(p => new object[] { p.Name });
    }

    /// <summary>
    /// Derives a non-default value from the name: HTTPTimeout gives 11, BlankBorder gives 11.25,
    /// and a string property gets "value of " plus its name.
    /// </summary>
    static object SampleValue(Type type, string name) {
      if (type == typeof(bool)) return true;
      if (type == typeof(int)) return name.Length;
      if (type == typeof(double)) return name.Length + 0.25;
      return "value of " + name;
    }

    [Theory]
    [MemberData(nameof(Writable))]
    public void SettingReachesTheControlAndReadsBack(string name) {
      AxImageBox imageBox = new AxImageBox();
      csXImage.ImageBox control = csXImage.ImageBox.Activate(imageBox);
      PropertyInfo wrapper = typeof(AxImageBox).GetProperty(name);
      object value = SampleValue(wrapper.PropertyType, name);

      wrapper.SetValue(imageBox, value);

      // The value is read through the interface, so this passes only if the wrapper forwarded it
      // to the control.
      Assert.Equal(value, typeof(csXImage.IImageBox).GetProperty(name).GetValue(control));
      Assert.Equal(value, wrapper.GetValue(imageBox));
    }

    [Fact]
    public void ReadOnlyStateComesFromTheControl() {
      AxImageBox imageBox = new AxImageBox();
      csXImage.ImageBox.Activate(imageBox);
      Assert.False(imageBox.FFO_HasContactInfo);
      Assert.Equal(0, imageBox.FFO_SceneCount);
      Assert.Equal(0, imageBox.FFO_SubjectCodeCount);
      Assert.False(imageBox.HasXMP);
      Assert.Equal(0.0, imageBox.DeskewAngle);
      Assert.Equal(0, imageBox.TwainMICRHandle);

      // Setting one contact field is enough to turn FFO_HasContactInfo true.
      imageBox.FFO_CiEmailWork = "ufficio@example.com";

      Assert.True(imageBox.FFO_HasContactInfo);
    }

    [Theory]
    [MemberData(nameof(All))]
    public void AccessBeforeTheControlExistsNamesPropertyAndKind(string name) {
      AxImageBox imageBox = new AxImageBox();
      PropertyInfo wrapper = typeof(AxImageBox).GetProperty(name);

      // Reflection wraps the thrown exception in TargetInvocationException, so the real one is
      // taken from InnerException.
      Exception read = Assert.Throws<TargetInvocationException>(() => wrapper.GetValue(imageBox)).InnerException;
      Assert.IsType<AxHost.InvalidActiveXStateException>(read);
      Assert.Equal("PropertyGet:" + name, read.ToString());
      if (wrapper.CanWrite) {
        Exception write = Assert.Throws<TargetInvocationException>(
          () => wrapper.SetValue(imageBox, SampleValue(wrapper.PropertyType, name))).InnerException;
        Assert.IsType<AxHost.InvalidActiveXStateException>(write);
        Assert.Equal("PropertySet:" + name, write.ToString());
      }
    }
  }
}
