/*
 * Wraps java.sql.Time, a subclass of java.util.Date, over Caffeine.Jni. The static constructor
 * resolves the Java class, two constructors and ten methods by JNI signature. Each wrapper boxes
 * its arguments into an object array and calls the cached handle, passing this as the target, or
 * null for the static valueOf. The overrides replace virtual members of the Date wrapper, so a
 * Time held through a Date reference sends those calls through handles looked up on java/sql/Time.
 */
using System;
using Caffeine.Jni;
namespace java.sql
{
    public class Time : global::java.util.Date
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JMethod valueOf_mid0;
        private static readonly Caffeine.Jni.JMethod toString_mid1;
        private static readonly Caffeine.Jni.JMethod getDate_mid2;
        private static readonly Caffeine.Jni.JMethod getMonth_mid3;
        private static readonly Caffeine.Jni.JMethod getYear_mid4;
        private static readonly Caffeine.Jni.JMethod setTime_mid5;
        private static readonly Caffeine.Jni.JMethod getDay_mid6;
        private static readonly Caffeine.Jni.JMethod setDate_mid7;
        private static readonly Caffeine.Jni.JMethod setMonth_mid8;
        private static readonly Caffeine.Jni.JMethod setYear_mid9;
        static Time()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/sql/Time");
            // (III)V takes three Java ints, which the Java library reads as hour, minute and
            // second; (J)V on the next line takes one Java long.
            ctor0 = clazz.GetConstructor("(III)V");
            ctor1 = clazz.GetConstructor("(J)V");
            // Resolved with GetStaticMethod because valueOf runs without an instance.
            valueOf_mid0 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/sql/Time;");
            toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            getDate_mid2 = clazz.GetMethod("getDate", "()I");
            getMonth_mid3 = clazz.GetMethod("getMonth", "()I");
            getYear_mid4 = clazz.GetMethod("getYear", "()I");
            setTime_mid5 = clazz.GetMethod("setTime", "(J)V");
            getDay_mid6 = clazz.GetMethod("getDay", "()I");
            setDate_mid7 = clazz.GetMethod("setDate", "(I)V");
            setMonth_mid8 = clazz.GetMethod("setMonth", "(I)V");
            setYear_mid9 = clazz.GetMethod("setYear", "(I)V");
        }

        /// <summary>
        /// The arguments go across in hour, minute, second order, e.g. Time(13, 5, 0) for 13:05:00.
        /// </summary>
        public Time(int arg0, int arg1, int arg2) : base(ctor0, new object[] {
        arg0, 
        arg1, 
        arg2}) { }

        /// <summary>
        /// The long is a millisecond count, which Java long and C# long both hold in 64 bits, so it
        /// passes without narrowing.
        /// </summary>
        public Time(long arg0) : base(ctor1, new object[] {
        arg0}) { }

        // For sub-classes:
        protected Time(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) { }

        public Time(Caffeine.Jni.JObject other) : base(other) { }

        public static new Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }

        public static global::java.sql.Time valueOf(global::java.lang.String arg0)
        {
            // The static call passes null as the target, and the returned Java reference is
            // wrapped in a new Time through the JObject constructor.
            return new global::java.sql.Time(valueOf_mid0.CallObject(null, new object[] {
            arg0}));
        }

        public override global::java.lang.String toString()
        {
            // The returned Java string reference is wrapped in the C# java.lang.String class
            // rather than turned into a .NET string.
            return new global::java.lang.String(toString_mid1.CallObject(this, new object[] {}));
        }

        public override int getDate()
        {
            // Only the getters listed here are overridden; members such as getHours keep using the
            // handles the Date wrapper resolved.
            return getDate_mid2.CallInt(this, new object[] {});
        }

        public override int getMonth()
        {
            return getMonth_mid3.CallInt(this, new object[] {});
        }

        public override int getYear()
        {
            return getYear_mid4.CallInt(this, new object[] {});
        }

        public override void setTime(long arg0)
        {
            // Overrides the Date wrapper's setTime, so the call goes through the handle resolved
            // on java/sql/Time.
            setTime_mid5.CallVoid(this, new object[] {
            arg0});
        }

        public override int getDay()
        {
            return getDay_mid6.CallInt(this, new object[] {});
        }

        public override void setDate(int arg0)
        {
            setDate_mid7.CallVoid(this, new object[] {
            arg0});
        }

        public override void setMonth(int arg0)
        {
            setMonth_mid8.CallVoid(this, new object[] {
            arg0});
        }

        public override void setYear(int arg0)
        {
            setYear_mid9.CallVoid(this, new object[] {
            arg0});
        }
    }
}
