/*
 * Maps the Java TimeZone class onto an abstract C# class and a sealed concrete wrapper. TimeZone
 * resolves the class and its method IDs once, forwards its non-abstract calls across JNI, and
 * leaves the five methods marked abstract to subclasses. TimeZoneJNIImpl fills those five in by
 * calling the matching Java methods on the held reference, so it can wrap any Java TimeZone
 * object. The static factories getDefault and getTimeZone call Java with no receiver and wrap the
 * result in TimeZoneJNIImpl, since the abstract type cannot be instantiated.
 */
using System;
using Caffeine.Jni;

namespace java.util
{
    public abstract class TimeZone : java.lang.Object, java.io.Serializable, java.lang.Cloneable
    {
        static readonly JClass clazz;
        /// <summary>
        /// Set as literals in the static constructor, not read from the Java class; being readonly,
        /// they cannot change after type initialization.
        /// </summary>
        public static readonly int SHORT;
        public static readonly int LONG;
        static readonly JConstructor ctor0;
        static readonly JMethod clone_mid0;
        static readonly JMethod getDefault_mid1;
        /// <summary>
        /// getOffset has two IDs told apart by descriptor: six int parameters for the abstract
        /// overload, one long (J) for getOffset(long).
        /// </summary>
        static readonly JMethod getOffset_mid2;
        static readonly JMethod getOffset_mid3;
        /// <summary>
        /// Four getDisplayName overloads, one ID each; by parameter list they match the C#
        /// overloads (bool, int, Locale), none, (bool, int) and (Locale).
        /// </summary>
        static readonly JMethod getDisplayName_mid4;
        static readonly JMethod getDisplayName_mid5;
        static readonly JMethod getDisplayName_mid6;
        static readonly JMethod getDisplayName_mid7;
        static readonly JMethod getID_mid8;
        static readonly JMethod setDefault_mid9;
        static readonly JMethod getTimeZone_mid10;
        static readonly JMethod getRawOffset_mid11;
        static readonly JMethod hasSameRules_mid12;
        static readonly JMethod getAvailableIDs_mid13;
        static readonly JMethod getAvailableIDs_mid14;
        static readonly JMethod getDSTSavings_mid15;
        static readonly JMethod inDaylightTime_mid16;
        static readonly JMethod observesDaylightTime_mid17;
        static readonly JMethod setID_mid18;
        static readonly JMethod setRawOffset_mid19;
        static readonly JMethod useDaylightTime_mid20;

        /// <summary>
        /// Abstract here, so callers need a subclass; TimeZoneJNIImpl provides one that forwards
        /// the six ints to Java in order.
        /// </summary>
        public abstract int getOffset(int arg0, int arg1, int arg2, int arg3, int arg4, int arg5);

        public abstract int getRawOffset();

        public abstract bool inDaylightTime(java.util.Date arg0);

        public abstract void setRawOffset(int arg0);

        public abstract bool useDaylightTime();

        // static constructor: initialize static members
        // and pre-fetch method IDs.
        static TimeZone()
        {
            SHORT = 0;
            LONG = 1;
            clazz = JClass.ForName("java/util/TimeZone");
            ctor0 = clazz.GetConstructor("()V");
            clone_mid0 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            // Static Java methods are looked up with GetStaticMethod and later called with a null
            // receiver, as getDefault, setDefault, getTimeZone and getAvailableIDs do.
            getDefault_mid1 = clazz.GetStaticMethod("getDefault", "()Ljava/util/TimeZone;");
            getOffset_mid2 = clazz.GetMethod("getOffset", "(IIIIII)I");
            getOffset_mid3 = clazz.GetMethod("getOffset", "(J)I");
            getDisplayName_mid4 = clazz.GetMethod("getDisplayName", "(ZILjava/util/Locale;)Ljava/lang/String;");
            getDisplayName_mid5 = clazz.GetMethod("getDisplayName", "()Ljava/lang/String;");
            getDisplayName_mid6 = clazz.GetMethod("getDisplayName", "(ZI)Ljava/lang/String;");
            getDisplayName_mid7 = clazz.GetMethod("getDisplayName", "(Ljava/util/Locale;)Ljava/lang/String;");
            getID_mid8 = clazz.GetMethod("getID", "()Ljava/lang/String;");
            setDefault_mid9 = clazz.GetStaticMethod("setDefault", "(Ljava/util/TimeZone;)V");
            getTimeZone_mid10 = clazz.GetStaticMethod("getTimeZone", "(Ljava/lang/String;)Ljava/util/TimeZone;");
            getRawOffset_mid11 = clazz.GetMethod("getRawOffset", "()I");
            hasSameRules_mid12 = clazz.GetMethod("hasSameRules", "(Ljava/util/TimeZone;)Z");
            getAvailableIDs_mid13 = clazz.GetStaticMethod("getAvailableIDs", "()[Ljava/lang/String;");
            getAvailableIDs_mid14 = clazz.GetStaticMethod("getAvailableIDs", "(I)[Ljava/lang/String;");
            getDSTSavings_mid15 = clazz.GetMethod("getDSTSavings", "()I");
            inDaylightTime_mid16 = clazz.GetMethod("inDaylightTime", "(Ljava/util/Date;)Z");
            observesDaylightTime_mid17 = clazz.GetMethod("observesDaylightTime", "()Z");
            setID_mid18 = clazz.GetMethod("setID", "(Ljava/lang/String;)V");
            setRawOffset_mid19 = clazz.GetMethod("setRawOffset", "(I)V");
            useDaylightTime_mid20 = clazz.GetMethod("useDaylightTime", "()Z");
        }

        public TimeZone() : base(ctor0)
        {
        }

        protected TimeZone(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Adopts an existing Java reference; TimeZoneJNIImpl reaches Java objects through this
        /// constructor.
        /// </summary>
        public TimeZone(JObject other) : base(other)
        {
            // JNI wrapper object
        }

        public static JClass JClass { get { return clazz; } }

        public virtual global::java.lang.Object clone()
        {
            var __ret = new java.lang.Object(clone_mid0.CallObject(this));
            return __ret;
        }

        public static global::java.util.TimeZone getDefault()
        {
            // The result is wrapped in the concrete TimeZoneJNIImpl because TimeZone is abstract
            // in C#; each call yields a new wrapper object.
            var __ret = new java.util.TimeZoneJNIImpl(getDefault_mid1.CallObject(null));
            return __ret;
        }

        public virtual int getOffset(long arg0)
        {
            var __ret = getOffset_mid3.CallInt(this, arg0);
            return __ret;
        }

        public virtual global::java.lang.String getDisplayName(bool arg0, int arg1, global::java.util.Locale arg2)
        {
            var __ret = new java.lang.String(getDisplayName_mid4.CallObject(this, arg0, arg1, arg2));
            return __ret;
        }

        public global::java.lang.String getDisplayName()
        {
            var __ret = new java.lang.String(getDisplayName_mid5.CallObject(this));
            return __ret;
        }

        public global::java.lang.String getDisplayName(bool arg0, int arg1)
        {
            var __ret = new java.lang.String(getDisplayName_mid6.CallObject(this, arg0, arg1));
            return __ret;
        }

        public global::java.lang.String getDisplayName(java.util.Locale arg0)
        {
            var __ret = new java.lang.String(getDisplayName_mid7.CallObject(this, arg0));
            return __ret;
        }

        public virtual global::java.lang.String getID()
        {
            var __ret = new java.lang.String(getID_mid8.CallObject(this));
            return __ret;
        }

        public static void setDefault(java.util.TimeZone arg0)
        {
            // Static call: the receiver is null and the zone to install is the only argument.
            setDefault_mid9.CallVoid(null, arg0);
        }

        public static global::java.util.TimeZone getTimeZone(java.lang.String arg0)
        {
            // The ID string goes to Java unchanged and the returned zone is wrapped like
            // getDefault's result.
            var __ret = new java.util.TimeZoneJNIImpl(getTimeZone_mid10.CallObject(null, arg0));
            return __ret;
        }

        public virtual bool hasSameRules(java.util.TimeZone arg0)
        {
            var __ret = hasSameRules_mid12.CallBoolean(this, arg0);
            return __ret;
        }

        public static global::java.lang.String[] getAvailableIDs()
        {
            // The Java String[] arrives inside a JObjectArray and its Elements are cast through
            // object to String[], so the element type is checked only at runtime.
            var args = new JObjectArray(getAvailableIDs_mid13.CallObject(null));
            var __ret = (global::java.lang.String[])(object)args.Elements;
            return __ret;
        }

        public static global::java.lang.String[] getAvailableIDs(int arg0)
        {
            // Same unpacking as the parameterless overload; the int argument is passed straight to
            // Java.
            var args = new JObjectArray(getAvailableIDs_mid14.CallObject(null, arg0));
            var __ret = (global::java.lang.String[])(object)args.Elements;
            return __ret;
        }

        public virtual int getDSTSavings()
        {
            var __ret = getDSTSavings_mid15.CallInt(this);
            return __ret;
        }

        public virtual bool observesDaylightTime()
        {
            var __ret = observesDaylightTime_mid17.CallBoolean(this);
            return __ret;
        }

        public virtual void setID(java.lang.String arg0)
        {
            setID_mid18.CallVoid(this, arg0);
        }
    }

    public sealed class TimeZoneJNIImpl : java.util.TimeZone
    {
        static readonly JClass clazz;
        /// <summary>
        /// Same values as the base constants; declaring them here hides the base fields, so
        /// TimeZoneJNIImpl.SHORT and TimeZone.SHORT are separate fields that both hold 0.
        /// </summary>
        public static readonly int SHORT;
        public static readonly int LONG;
        static readonly JMethod getOffset_mid2;
        static readonly JMethod getRawOffset_mid11;
        static readonly JMethod inDaylightTime_mid16;
        static readonly JMethod setRawOffset_mid19;
        static readonly JMethod useDaylightTime_mid20;

        // static constructor: initialize static members
        // and pre-fetch method IDs.
        static TimeZoneJNIImpl()
        {
            SHORT = 0;
            LONG = 1;
            // Resolves the same Java class as the base, but fetches only the IDs for the five
            // abstract methods; the other calls go through the base class's own IDs.
            clazz = JClass.ForName("java/util/TimeZone");
            getOffset_mid2 = clazz.GetMethod("getOffset", "(IIIIII)I");
            getRawOffset_mid11 = clazz.GetMethod("getRawOffset", "()I");
            inDaylightTime_mid16 = clazz.GetMethod("inDaylightTime", "(Ljava/util/Date;)Z");
            setRawOffset_mid19 = clazz.GetMethod("setRawOffset", "(I)V");
            useDaylightTime_mid20 = clazz.GetMethod("useDaylightTime", "()Z");
        }

        public TimeZoneJNIImpl(Caffeine.Jni.JObject other) : base(other)
        {
            // JNI wrapper object
        }

        public override int getOffset(int arg0, int arg1, int arg2, int arg3, int arg4, int arg5)
        {
            var __ret = getOffset_mid2.CallInt(this, arg0, arg1, arg2, arg3, arg4, arg5);
            return __ret;
        }

        public override int getRawOffset()
        {
            var __ret = getRawOffset_mid11.CallInt(this);
            return __ret;
        }

        public override bool inDaylightTime(java.util.Date arg0)
        {
            var __ret = inDaylightTime_mid16.CallBoolean(this, arg0);
            return __ret;
        }

        public override void setRawOffset(int arg0)
        {
            // Sets the value on the Java object; this wrapper keeps no offset of its own.
            setRawOffset_mid19.CallVoid(this, arg0);
        }

        public override bool useDaylightTime()
        {
            var __ret = useDaylightTime_mid20.CallBoolean(this);
            return __ret;
        }
    }
}
