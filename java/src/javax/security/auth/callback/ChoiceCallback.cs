/*
 * Exposes the Java choice callback class to C#, with method IDs resolved once when the type is
 * first used. A caller can build one from a String, a String array, an int and a bool, and read
 * those values back. It can also record one or several selected indexes. Array results arrive as
 * JNI array wrappers and are unpacked into C# arrays.
 */
namespace javax.security.auth.callback {
    using Caffeine.Jni;
    public class ChoiceCallback : java.lang.Object, global::javax.security.auth.callback.Callback, java.io.Serializable {
        static private readonly JClass clazz;
        static private readonly JConstructor ctor0;
        static private readonly JMethod setSelectedIndex_mid0;
        static private readonly JMethod getChoices_mid1;
        static private readonly JMethod getSelectedIndexes_mid2;
        static private readonly JMethod getPrompt_mid3;
        static private readonly JMethod allowMultipleSelections_mid4;
        static private readonly JMethod getDefaultChoice_mid5;
        static private readonly JMethod setSelectedIndexes_mid6;
        static unsafe ChoiceCallback() {
            ChoiceCallback.clazz = JClass.ForName("javax/security/auth/callback/ChoiceCallback");
            // Argument order is fixed by this descriptor: String, String array
            // ([Ljava/lang/String;), int (I), then boolean (Z).
            ChoiceCallback.ctor0 = clazz.GetConstructor("(Ljava/lang/String;[Ljava/lang/String;IZ)V");
            ChoiceCallback.setSelectedIndex_mid0 = clazz.GetMethod("setSelectedIndex", "(I)V");
            ChoiceCallback.getChoices_mid1 = clazz.GetMethod("getChoices", "()[Ljava/lang/String;");
            ChoiceCallback.getSelectedIndexes_mid2 = clazz.GetMethod("getSelectedIndexes", "()[I");
            ChoiceCallback.getPrompt_mid3 = clazz.GetMethod("getPrompt", "()Ljava/lang/String;");
            ChoiceCallback.allowMultipleSelections_mid4 = clazz.GetMethod("allowMultipleSelections", "()Z");
            ChoiceCallback.getDefaultChoice_mid5 = clazz.GetMethod("getDefaultChoice", "()I");
            ChoiceCallback.setSelectedIndexes_mid6 = clazz.GetMethod("setSelectedIndexes", "([I)V");
        }
        /// <summary>
        /// For example, new ChoiceCallback(p, choices, 0, false) fills the argument array as {p,
        /// choices, 0, false}, boxing the int and the bool.
        /// </summary>
        public ChoiceCallback(global::java.lang.@String arg0, global::java.lang.@String[] arg1, int arg2, bool arg3) : base(ChoiceCallback.ctor0, new object[] {arg0, arg1, arg2, arg3}) {
        }
        protected ChoiceCallback(JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        public ChoiceCallback(JObject other) : base(other) {
        }
        static public JClass JClass {
            get {
                return clazz;
            }
        }
        public virtual void setSelectedIndex(int arg0) {
            global::javax.security.auth.callback.ChoiceCallback.setSelectedIndex_mid0.CallVoid(this, arg0);
        }
        /// <summary>
        /// The returned Java array is wrapped in JObjectArray and its Elements are cast to
        /// String[]. That cast is checked at run time, so Elements must actually hold a String[].
        /// </summary>
        public virtual global::java.lang.@String[] getChoices() {
            JObjectArray __ret = new JObjectArray(global::javax.security.auth.callback.ChoiceCallback.getChoices_mid1.CallObject(this));
            return (global::java.lang.@String[])__ret.Elements;
        }
        /// <summary>
        /// Same pattern for the Java int array, unpacked through JIntArray.
        /// </summary>
        public virtual int[] getSelectedIndexes() {
            JIntArray __ret = new JIntArray(global::javax.security.auth.callback.ChoiceCallback.getSelectedIndexes_mid2.CallObject(this));
            return (int[])__ret.Elements;
        }
        public virtual global::java.lang.@String getPrompt() {
            global::java.lang.@String __ret = new global::java.lang.@String(global::javax.security.auth.callback.ChoiceCallback.getPrompt_mid3.CallObject(this));
            return __ret;
        }
        public virtual bool allowMultipleSelections() {
            bool ret = global::javax.security.auth.callback.ChoiceCallback.allowMultipleSelections_mid4.CallBoolean(this);
            return ret;
        }
        public virtual int getDefaultChoice() {
            int ret = global::javax.security.auth.callback.ChoiceCallback.getDefaultChoice_mid5.CallInt(this);
            return ret;
        }
        public virtual void setSelectedIndexes(int[] arg0) {
            global::javax.security.auth.callback.ChoiceCallback.setSelectedIndexes_mid6.CallVoid(this, arg0);
        }
    }
}
