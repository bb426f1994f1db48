/*
 * Wraps the Java class com.dormeto.mxi.constants.CORRECTIONPROGRESS and its nested enum
 * CorrectionProgressEnum for use from C# over JNI. The outer class holds four int constants on the
 * C# side. The nested enum turns such an int into an enum object through Java's getEnumByCode, and
 * turns it back through getCode. Each wrapper resolves its own Java class and method IDs once, at
 * type initialization. Static calls pass null as the receiver, and instance calls pass the wrapper
 * itself.
 */
namespace com.dormeto.mxi.constants
{
    using Caffeine.Jni;

    /// <summary>
    /// A partial wrapper around the Java class 'com.dormeto.mxi.constants.CORRECTIONPROGRESS'.
    /// </summary>
    public class CORRECTIONPROGRESS : java.lang.Object
    {
        private static readonly JClass clazz = JClass.ForName("com/dormeto/mxi/constants/CORRECTIONPROGRESS");
        /// <summary>
        /// These values are set in C# as static readonly fields, so they are fixed here and are not
        /// read from Java at run time.
        /// </summary>
        public static readonly int PING_SUCCEEDED = 0;
        public static readonly int PING_FAILED = 1;
        public static readonly int CORRECTION_PASSED = 2;
        public static readonly int CORRECTION_IN_PROGRESS = 3;
        private static readonly JConstructor ctor0 = clazz.GetConstructor("()V");

        public CORRECTIONPROGRESS() 
            : base(ctor0, new object[]{})
        {
        }

        protected CORRECTIONPROGRESS(JConstructor ctr, params object[] args) 
            : base(ctr, args)
        {
        }

        public CORRECTIONPROGRESS(JObject other) 
            : base(other)
        {
        }

        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        /// <summary>
        /// A partial wrapper around the Java class 'com.dormeto.mxi.constants.CORRECTIONPROGRESS$CorrectionProgressEnum'.
        /// </summary>
        public sealed class CorrectionProgressEnum : java.lang.Enum
        {
            /// <summary>
            /// This field hides the outer clazz, and the nested JClass property below returns this
            /// one. The class is found under the Java binary name, which puts a $ between the outer
            /// and inner class.
            /// </summary>
            private static readonly JClass clazz = JClass.ForName("com/dormeto/mxi/constants/CORRECTIONPROGRESS$CorrectionProgressEnum");
            private static readonly JMethod values_mid0 = clazz.GetStaticMethod("values", "()[Lcom/dormeto/mxi/constants/CORRECTIONPROGRESS$CorrectionProgressEnum;");
            private static readonly JMethod valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Lcom/dormeto/mxi/constants/CORRECTIONPROGRESS$CorrectionProgressEnum;");
            private static readonly JMethod getEnumByCode_mid2 = clazz.GetStaticMethod("getEnumByCode", "(I)Lcom/dormeto/mxi/constants/CORRECTIONPROGRESS$CorrectionProgressEnum;");
            /// <summary>
            /// This uses GetMethod rather than GetStaticMethod because getCode is an instance
            /// method. The descriptor "()I" means no arguments and an int result.
            /// </summary>
            private static readonly JMethod getCode_mid3 = clazz.GetMethod("getCode", "()I");

            protected CorrectionProgressEnum(JConstructor ctr, params object[] args) 
                : base(ctr, args)
            {
            }

            public CorrectionProgressEnum(JObject other) 
                : base(other)
            {
            }

            public static JClass JClass
            {
                get
                {
                    return clazz;
                }
            }

            public static CORRECTIONPROGRESS.CorrectionProgressEnum[] values()
            {
                JObjectArray ret = new JObjectArray(values_mid0.CallObject(null));
                return (CORRECTIONPROGRESS.CorrectionProgressEnum[]) ret.Elements;
            }

            public static CORRECTIONPROGRESS.CorrectionProgressEnum valueOf(java.lang.String arg0)
            {
                return new CORRECTIONPROGRESS.CorrectionProgressEnum(valueOf_mid1.CallObject(null, arg0));
            }

            public static CORRECTIONPROGRESS.CorrectionProgressEnum getEnumByCode(int arg0)
            {
                // For example, getEnumByCode(CORRECTION_PASSED) passes 2 to Java and wraps
                // whatever enum reference comes back in a new C# object.
                return new CORRECTIONPROGRESS.CorrectionProgressEnum(getEnumByCode_mid2.CallObject(null, arg0));
            }

            public int getCode()
            {
                int jniRet = getCode_mid3.CallInt(this);
                return jniRet;
            }
        }

    }
}
