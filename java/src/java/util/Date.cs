/*
 * Wraps java.util.Date over Caffeine.Jni, so C# code can build Java dates and read or change their
 * fields in the JVM. The static constructor resolves the Java class, six constructors and
 * twenty-eight methods by JNI signature into handles that each wrapper method calls. Instance
 * calls pass this as the target, while parse and UTC are static and pass null. Most methods are
 * virtual, so subclass wrappers such as java.sql.Time can override them with handles resolved on
 * their own Java class. Results that are Java strings or objects come back wrapped in C# wrapper
 * types rather than as .NET values.
 */
using System;
using Caffeine.Jni;
namespace java.util
{
    public class Date : global::java.lang.Object, global::java.io.Serializable, global::java.lang.Cloneable, global::java.lang.Comparable
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JConstructor ctor2;
        private static readonly Caffeine.Jni.JConstructor ctor3;
        private static readonly Caffeine.Jni.JConstructor ctor4;
        private static readonly Caffeine.Jni.JConstructor ctor5;
        private static readonly Caffeine.Jni.JMethod clone_mid0;
        private static readonly Caffeine.Jni.JMethod compareTo_mid1;
        private static readonly Caffeine.Jni.JMethod compareTo_mid2;
        private static readonly Caffeine.Jni.JMethod parse_mid3;
        private static readonly Caffeine.Jni.JMethod after_mid4;
        private static readonly Caffeine.Jni.JMethod before_mid5;
        private static readonly Caffeine.Jni.JMethod getDate_mid6;
        private static readonly Caffeine.Jni.JMethod getHours_mid7;
        private static readonly Caffeine.Jni.JMethod getMinutes_mid8;
        private static readonly Caffeine.Jni.JMethod getMonth_mid9;
        private static readonly Caffeine.Jni.JMethod getSeconds_mid10;
        private static readonly Caffeine.Jni.JMethod getTime_mid11;
        private static readonly Caffeine.Jni.JMethod getYear_mid12;
        private static readonly Caffeine.Jni.JMethod setTime_mid13;
        private static readonly Caffeine.Jni.JMethod UTC_mid14;
        private static readonly Caffeine.Jni.JMethod getDay_mid15;
        private static readonly Caffeine.Jni.JMethod getTimezoneOffset_mid16;
        private static readonly Caffeine.Jni.JMethod setDate_mid17;
        private static readonly Caffeine.Jni.JMethod setHours_mid18;
        private static readonly Caffeine.Jni.JMethod setMinutes_mid19;
        private static readonly Caffeine.Jni.JMethod setMonth_mid20;
        private static readonly Caffeine.Jni.JMethod setSeconds_mid21;
        private static readonly Caffeine.Jni.JMethod setYear_mid22;
        private static readonly Caffeine.Jni.JMethod toGMTString_mid23;
        private static readonly Caffeine.Jni.JMethod toLocaleString_mid24;
        private static readonly Caffeine.Jni.JMethod equals_mid25;
        private static readonly Caffeine.Jni.JMethod toString_mid26;
        private static readonly Caffeine.Jni.JMethod hashCode_mid27;
        static Date()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/util/Date");
            // The descriptors pick a string, six ints (year, month, date, hours, minutes,
            // seconds), five ints without seconds, no arguments, one long of milliseconds, or
            // three ints (year, month, date).
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(IIIIII)V");
            ctor2 = clazz.GetConstructor("(IIIII)V");
            ctor3 = clazz.GetConstructor("()V");
            ctor4 = clazz.GetConstructor("(J)V");
            ctor5 = clazz.GetConstructor("(III)V");
            // clone is declared to return Object in its descriptor, so the wrapper below cannot
            // type it as a Date.
            clone_mid0 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            compareTo_mid1 = clazz.GetMethod("compareTo", "(Ljava/util/Date;)I");
            // Both compareTo overloads are resolved separately by signature, giving two distinct
            // handles.
            compareTo_mid2 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
            parse_mid3 = clazz.GetStaticMethod("parse", "(Ljava/lang/String;)J");
            after_mid4 = clazz.GetMethod("after", "(Ljava/util/Date;)Z");
            before_mid5 = clazz.GetMethod("before", "(Ljava/util/Date;)Z");
            getDate_mid6 = clazz.GetMethod("getDate", "()I");
            getHours_mid7 = clazz.GetMethod("getHours", "()I");
            getMinutes_mid8 = clazz.GetMethod("getMinutes", "()I");
            getMonth_mid9 = clazz.GetMethod("getMonth", "()I");
            getSeconds_mid10 = clazz.GetMethod("getSeconds", "()I");
            getTime_mid11 = clazz.GetMethod("getTime", "()J");
            getYear_mid12 = clazz.GetMethod("getYear", "()I");
            setTime_mid13 = clazz.GetMethod("setTime", "(J)V");
            // UTC is static and returns a long, so it builds no Date object.
            UTC_mid14 = clazz.GetStaticMethod("UTC", "(IIIIII)J");
            getDay_mid15 = clazz.GetMethod("getDay", "()I");
            getTimezoneOffset_mid16 = clazz.GetMethod("getTimezoneOffset", "()I");
            setDate_mid17 = clazz.GetMethod("setDate", "(I)V");
            setHours_mid18 = clazz.GetMethod("setHours", "(I)V");
            setMinutes_mid19 = clazz.GetMethod("setMinutes", "(I)V");
            setMonth_mid20 = clazz.GetMethod("setMonth", "(I)V");
            setSeconds_mid21 = clazz.GetMethod("setSeconds", "(I)V");
            setYear_mid22 = clazz.GetMethod("setYear", "(I)V");
            toGMTString_mid23 = clazz.GetMethod("toGMTString", "()Ljava/lang/String;");
            toLocaleString_mid24 = clazz.GetMethod("toLocaleString", "()Ljava/lang/String;");
            equals_mid25 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid26 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid27 = clazz.GetMethod("hashCode", "()I");
        }

        public Date(global::java.lang.String arg0) : base(ctor0, new object[] {
        arg0}) { }

        /// <summary>
        /// Java reads the year as an offset from 1900 and the month as zero-based, e.g. Date(100,
        /// 0, 1, 0, 0, 0) is midnight on 1 January 2000 in local time.
        /// </summary>
        public Date(int arg0, int arg1, int arg2, int arg3, int arg4, int arg5) : base(ctor1, new object[] {
        arg0, 
        arg1, 
        arg2, 
        arg3, 
        arg4, 
        arg5}) { }

        public Date(int arg0, int arg1, int arg2, int arg3, int arg4) : base(ctor2, new object[] {
        arg0, 
        arg1, 
        arg2, 
        arg3, 
        arg4}) { }

        /// <summary>
        /// The Java constructor stamps the date with the current time when it runs.
        /// </summary>
        public Date() : base(ctor3, new object[] {}) { }

        /// <summary>
        /// arg0 counts milliseconds from the epoch, so 0 is the epoch itself and 86400000 is one
        /// day after it.
        /// </summary>
        public Date(long arg0) : base(ctor4, new object[] {
        arg0}) { }

        public Date(int arg0, int arg1, int arg2) : base(ctor5, new object[] {
        arg0, 
        arg1, 
        arg2}) { }

        // For sub-classes:
        protected Date(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) { }

        /// <summary>
        /// Wraps an existing Java reference; subclass wrappers such as Time use this path to wrap
        /// references returned from Java.
        /// </summary>
        public Date(Caffeine.Jni.JObject other) : base(other) { }

        public static new Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }

        public virtual global::java.lang.Object clone()
        {
            // The result is wrapped as a generic java.lang.Object, not a Date, so the caller does
            // not get a Date-typed wrapper back.
            return new global::java.lang.Object(clone_mid0.CallObject(this, new object[] {}));
        }

        public virtual int compareTo(global::java.util.Date arg0)
        {
            // C# picks this overload when the argument's static type is Date; an argument typed as
            // java.lang.Object goes through compareTo_mid2 even if it refers to a Date.
            return compareTo_mid1.CallInt(this, new object[] {
            arg0});
        }

        public virtual int compareTo(global::java.lang.Object arg0)
        {
            return compareTo_mid2.CallInt(this, new object[] {
            arg0});
        }

        public static long parse(global::java.lang.String arg0)
        {
            // Static call with null as the target; the result is a millisecond count, not a Date.
            return parse_mid3.CallLong(null, new object[] {
            arg0});
        }

        public virtual bool after(global::java.util.Date arg0)
        {
            // Calls Java's strict after test, so a date equal to arg0 gives false; before below
            // works the same way.
            return after_mid4.CallBoolean(this, new object[] {
            arg0});
        }

        public virtual bool before(global::java.util.Date arg0)
        {
            return before_mid5.CallBoolean(this, new object[] {
            arg0});
        }

        /// <summary>
        /// Virtual so that the Time wrapper's override, which uses a handle resolved on
        /// java/sql/Time, takes over for Time instances.
        /// </summary>
        public virtual int getDate()
        {
            return getDate_mid6.CallInt(this, new object[] {});
        }

        public virtual int getHours()
        {
            return getHours_mid7.CallInt(this, new object[] {});
        }

        public virtual int getMinutes()
        {
            return getMinutes_mid8.CallInt(this, new object[] {});
        }

        /// <summary>
        /// Java months are zero-based, so January returns 0 and December returns 11.
        /// </summary>
        public virtual int getMonth()
        {
            return getMonth_mid9.CallInt(this, new object[] {});
        }

        public virtual int getSeconds()
        {
            return getSeconds_mid10.CallInt(this, new object[] {});
        }

        public virtual long getTime()
        {
            // Returns milliseconds from the epoch as a 64-bit long, the same unit the long
            // constructor and setTime take.
            return getTime_mid11.CallLong(this, new object[] {});
        }

        public virtual int getYear()
        {
            // Returns the year minus 1900, e.g. 100 for the year 2000.
            return getYear_mid12.CallInt(this, new object[] {});
        }

        public virtual void setTime(long arg0)
        {
            setTime_mid13.CallVoid(this, new object[] {
            arg0});
        }

        public static long UTC(int arg0, int arg1, int arg2, int arg3, int arg4, int arg5)
        {
            // Takes the same six fields as the six-int constructor, but Java reads them as UTC and
            // returns milliseconds instead of building a Date.
            return UTC_mid14.CallLong(null, new object[] {
            arg0, 
            arg1, 
            arg2, 
            arg3, 
            arg4, 
            arg5});
        }

        public virtual int getDay()
        {
            // Returns the weekday with 0 for Sunday through 6 for Saturday.
            return getDay_mid15.CallInt(this, new object[] {});
        }

        public virtual int getTimezoneOffset()
        {
            // Java reports the offset in minutes, not milliseconds.
            return getTimezoneOffset_mid16.CallInt(this, new object[] {});
        }

        public virtual void setDate(int arg0)
        {
            // Java normalises out-of-range values, e.g. setDate(32) on a January date moves it to
            // 1 February.
            setDate_mid17.CallVoid(this, new object[] {
            arg0});
        }

        public virtual void setHours(int arg0)
        {
            setHours_mid18.CallVoid(this, new object[] {
            arg0});
        }

        public virtual void setMinutes(int arg0)
        {
            setMinutes_mid19.CallVoid(this, new object[] {
            arg0});
        }

        public virtual void setMonth(int arg0)
        {
            setMonth_mid20.CallVoid(this, new object[] {
            arg0});
        }

        public virtual void setSeconds(int arg0)
        {
            setSeconds_mid21.CallVoid(this, new object[] {
            arg0});
        }

        public virtual void setYear(int arg0)
        {
            setYear_mid22.CallVoid(this, new object[] {
            arg0});
        }

        public virtual global::java.lang.String toGMTString()
        {
            return new global::java.lang.String(toGMTString_mid23.CallObject(this, new object[] {}));
        }

        public virtual global::java.lang.String toLocaleString()
        {
            return new global::java.lang.String(toLocaleString_mid24.CallObject(this, new object[] {}));
        }

        public override bool equals(global::java.lang.Object arg0)
        {
            // Takes any Java object; Java treats it as equal only when it is a Date with the same
            // getTime value.
            return equals_mid25.CallBoolean(this, new object[] {
            arg0});
        }

        public override global::java.lang.String toString()
        {
            // The returned Java string reference is wrapped in the C# java.lang.String class, as
            // with toGMTString and toLocaleString.
            return new global::java.lang.String(toString_mid26.CallObject(this, new object[] {}));
        }

        public override int hashCode()
        {
            // The hash is computed on the Java side, so it stays in step with the Java equals
            // above.
            return hashCode_mid27.CallInt(this, new object[] {});
        }
    }
}
