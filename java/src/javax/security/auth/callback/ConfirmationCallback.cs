/*
 * Binds the Java confirmation callback to C#: a static constructor sets the integer constants and
 * resolves the Java class, four constructors and seven instance methods by JNI descriptor. Every
 * wrapper then calls through those cached handles. Each C# constructor overload selects one Java
 * constructor, so argument order follows the Java signature.
 */
namespace javax.security.auth.callback {
    
    
    public class ConfirmationCallback : java.lang.Object, Callback, java.io.Serializable {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        /// <summary>
        /// These are static readonly rather than const, so they cannot be used as switch case
        /// labels or attribute arguments.
        /// </summary>
        public static readonly int UNSPECIFIED_OPTION;
        
        public static readonly int YES_NO_OPTION;
        
        public static readonly int YES_NO_CANCEL_OPTION;
        
        public static readonly int OK_CANCEL_OPTION;
        
        public static readonly int YES;
        
        public static readonly int NO;
        
        public static readonly int CANCEL;
        
        public static readonly int OK;
        
        public static readonly int INFORMATION;
        
        public static readonly int WARNING;
        
        public static readonly int ERROR;
        
        private static readonly Caffeine.Jni.JConstructor ctor0;
        
        private static readonly Caffeine.Jni.JConstructor ctor1;
        
        private static readonly Caffeine.Jni.JConstructor ctor2;
        
        private static readonly Caffeine.Jni.JConstructor ctor3;
        
        private static readonly Caffeine.Jni.JMethod getSelectedIndex_mid0;
        
        private static readonly Caffeine.Jni.JMethod setSelectedIndex_mid1;
        
        private static readonly Caffeine.Jni.JMethod getMessageType_mid2;
        
        private static readonly Caffeine.Jni.JMethod getOptionType_mid3;
        
        private static readonly Caffeine.Jni.JMethod getOptions_mid4;
        
        private static readonly Caffeine.Jni.JMethod getPrompt_mid5;
        
        private static readonly Caffeine.Jni.JMethod getDefaultOption_mid6;
        
        static ConfirmationCallback() {
            // Three overlapping groups: option types, answers and message types. YES,
            // YES_NO_OPTION and INFORMATION all equal 0, so a value only has meaning within the
            // group its parameter expects. UNSPECIFIED_OPTION is -1, outside the others.
            UNSPECIFIED_OPTION = -1;
            YES_NO_OPTION = 0;
            YES_NO_CANCEL_OPTION = 1;
            OK_CANCEL_OPTION = 2;
            YES = 0;
            NO = 1;
            CANCEL = 2;
            OK = 3;
            INFORMATION = 0;
            WARNING = 1;
            ERROR = 2;
            clazz = Caffeine.Jni.JClass.ForName("javax/security/auth/callback/ConfirmationCallback");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;I[Ljava/lang/String;I)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;III)V");
            ctor2 = clazz.GetConstructor("(I[Ljava/lang/String;I)V");
            ctor3 = clazz.GetConstructor("(III)V");
            getSelectedIndex_mid0 = clazz.GetMethod("getSelectedIndex", "()I");
            setSelectedIndex_mid1 = clazz.GetMethod("setSelectedIndex", "(I)V");
            getMessageType_mid2 = clazz.GetMethod("getMessageType", "()I");
            getOptionType_mid3 = clazz.GetMethod("getOptionType", "()I");
            getOptions_mid4 = clazz.GetMethod("getOptions", "()[Ljava/lang/String;");
            getPrompt_mid5 = clazz.GetMethod("getPrompt", "()Ljava/lang/String;");
            getDefaultOption_mid6 = clazz.GetMethod("getDefaultOption", "()I");
        }
        
        /// <summary>
        /// With custom option strings, the last argument is the default's index within arg2.
        /// </summary>
        public ConfirmationCallback(java.lang.String arg0, int arg1, java.lang.String[] arg2, int arg3) : 
                base(ctor0, new object[] {
                            arg0,
                            arg1,
                            arg2,
                            arg3}) {
        }
        
        /// <summary>
        /// Uses a predefined option type such as YES_NO_OPTION and a default answer such as YES.
        /// </summary>
        public ConfirmationCallback(java.lang.String arg0, int arg1, int arg2, int arg3) : 
                base(ctor1, new object[] {
                            arg0,
                            arg1,
                            arg2,
                            arg3}) {
        }
        
        /// <summary>
        /// The prompt-less counterparts below keep the same order with the prompt dropped.
        /// </summary>
        public ConfirmationCallback(int arg0, java.lang.String[] arg1, int arg2) : 
                base(ctor2, new object[] {
                            arg0,
                            arg1,
                            arg2}) {
        }
        
        public ConfirmationCallback(int arg0, int arg1, int arg2) : 
                base(ctor3, new object[] {
                            arg0,
                            arg1,
                            arg2}) {
        }
        
        /// <summary>
        /// Lets a subclass invoke any resolved Java constructor with its own arguments.
        /// </summary>
        protected ConfirmationCallback(Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public ConfirmationCallback(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public virtual int getSelectedIndex() {
            // CallInt runs the Java method on this wrapped object and returns its int result
            // unchanged.
            int temp = getSelectedIndex_mid0.CallInt(this);
            return temp;
        }
        
        /// <summary>
        /// The selection is stored on the Java object, so later getSelectedIndex calls read it
        /// back.
        /// </summary>
        public virtual void setSelectedIndex(int arg0) {
            setSelectedIndex_mid1.CallVoid(this, arg0);
        }
        
        public virtual int getMessageType() {
            int temp = getMessageType_mid2.CallInt(this);
            return temp;
        }
        
        public virtual int getOptionType() {
            int temp = getOptionType_mid3.CallInt(this);
            return temp;
        }
        
        public virtual java.lang.String[] getOptions() {
            // The returned Java array is wrapped, and its Elements are cast to a String array. If
            // Elements is not one at run time, the cast throws InvalidCastException.
            Caffeine.Jni.JObject temp = getOptions_mid4.CallObject(this);
            Caffeine.Jni.JObjectArray array = new Caffeine.Jni.JObjectArray(temp);
            return ((java.lang.String[])(array.Elements));
        }
        
        public virtual java.lang.String getPrompt() {
            // Each call wraps the raw Java reference in a new java.lang.String.
            java.lang.String temp = new java.lang.String(getPrompt_mid5.CallObject(this));
            return temp;
        }
        
        public virtual int getDefaultOption() {
            // Returns an option index or an answer constant, depending on which constructor built
            // the callback.
            int temp = getDefaultOption_mid6.CallInt(this);
            return temp;
        }
    }
}
