/*
 * Makes the abstract Calendar wrapper concrete by forwarding add, roll and the four field-limit
 * queries to the Java Calendar methods of a wrapped reference. It also declares the Java field
 * indices and constant values as static ints. Each forwarded method takes one of these field
 * indices as its first argument.
 */
using System.Security;
using Caffeine.Jni;
namespace java.util {
  public sealed class CalendarJNIImpl : Calendar {
    private static readonly JClass clazz = JClass.ForName("java/util/Calendar");
    /// <summary>
    /// Field indices run from 0 to 16, with DATE and DAY_OF_MONTH sharing 5. That is why
    /// FIELD_COUNT is 17 although 18 names are listed.
    /// </summary>
    public static readonly int ERA = 0;
    public static readonly int YEAR = 1;
    public static readonly int MONTH = 2;
    public static readonly int WEEK_OF_YEAR = 3;
    public static readonly int WEEK_OF_MONTH = 4;
    public static readonly int DATE = 5;
    public static readonly int DAY_OF_MONTH = 5;
    public static readonly int DAY_OF_YEAR = 6;
    public static readonly int DAY_OF_WEEK = 7;
    public static readonly int DAY_OF_WEEK_IN_MONTH = 8;
    public static readonly int AM_PM = 9;
    public static readonly int HOUR = 10;
    public static readonly int HOUR_OF_DAY = 11;
    public static readonly int MINUTE = 12;
    public static readonly int SECOND = 13;
    public static readonly int MILLISECOND = 14;
    public static readonly int ZONE_OFFSET = 15;
    public static readonly int DST_OFFSET = 16;
    public static readonly int FIELD_COUNT = 17;
    /// <summary>
    /// Weekdays are numbered from 1, Sunday through Saturday at 7, unlike the months below, which
    /// start at 0.
    /// </summary>
    public static readonly int SUNDAY = 1;
    public static readonly int MONDAY = 2;
    public static readonly int TUESDAY = 3;
    public static readonly int WEDNESDAY = 4;
    public static readonly int THURSDAY = 5;
    public static readonly int FRIDAY = 6;
    public static readonly int SATURDAY = 7;
    /// <summary>
    /// Months are zero-based, so December is 11. UNDECIMBER, at 12, is a thirteenth month used by
    /// some calendars.
    /// </summary>
    public static readonly int JANUARY = 0;
    public static readonly int FEBRUARY = 1;
    public static readonly int MARCH = 2;
    public static readonly int APRIL = 3;
    public static readonly int MAY = 4;
    public static readonly int JUNE = 5;
    public static readonly int JULY = 6;
    public static readonly int AUGUST = 7;
    public static readonly int SEPTEMBER = 8;
    public static readonly int OCTOBER = 9;
    public static readonly int NOVEMBER = 10;
    public static readonly int DECEMBER = 11;
    public static readonly int UNDECIMBER = 12;
    public static readonly int AM = 0;
    public static readonly int PM = 1;
    public static readonly int ALL_STYLES = 0;
    public static readonly int SHORT = 1;
    public static readonly int LONG = 2;
    private static readonly JMethod add_mid0 = clazz.GetMethod("add", "(II)V");
    private static readonly JMethod getMaximum_mid24 = clazz.GetMethod("getMaximum", "(I)I");
    private static readonly JMethod getMinimum_mid25 = clazz.GetMethod("getMinimum", "(I)I");
    private static readonly JMethod getGreatestMinimum_mid31 = clazz.GetMethod("getGreatestMinimum", "(I)I");
    private static readonly JMethod getLeastMaximum_mid32 = clazz.GetMethod("getLeastMaximum", "(I)I");
    private static readonly JMethod roll_mid38 = clazz.GetMethod("roll", "(IZ)V");
    public CalendarJNIImpl(JObject other) : base(other) {
    }
    /// <summary>
    /// For example, add(MONTH, 3) sends the pair (2, 3) to Java, moving the date three months and
    /// letting larger fields such as YEAR change as needed.
    /// </summary>
    public override void add(int arg0, int arg1) {
      add_mid0.CallVoid(this, arg0, arg1);
    }

    public override int getMaximum(int arg0) {
      return getMaximum_mid24.CallInt(this, arg0);
    }

    public override int getMinimum(int arg0) {
      return getMinimum_mid25.CallInt(this, arg0);
    }

    public override int getGreatestMinimum(int arg0) {
      return getGreatestMinimum_mid31.CallInt(this, arg0);
    }

    public override int getLeastMaximum(int arg0) {
      return getLeastMaximum_mid32.CallInt(this, arg0);
    }

    /// <summary>
    /// The bool picks the direction, with true meaning up. Unlike add, a roll changes only the
    /// given field and leaves larger fields as they are.
    /// </summary>
    public override void roll(int arg0, bool arg1) {
      roll_mid38.CallVoid(this, arg0, arg1);
    }
  }
}
