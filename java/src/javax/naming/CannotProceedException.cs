/*
 * Wraps a Java naming exception whose state is read and written entirely on the Java object: the
 * environment table, an alternate name and its context, and a remaining new name. Each getter
 * calls its resolved method and wraps the returned reference in a fresh C# object. Each setter
 * passes its argument straight through. The C# class declares only static fields, so it keeps no
 * per-instance state of its own.
 */
using Caffeine.Jni;

namespace javax.naming
{
    public class CannotProceedException : javax.naming.NamingException
    {
        private static readonly JClass clazz = JClass.ForName("javax/naming/CannotProceedException");
        private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
        private static readonly JConstructor ctor1 = clazz.GetConstructor("()V");
        /// <summary>
        /// The descriptor after each name fixes which Java method is bound; this one takes no
        /// parameters and returns a Hashtable.
        /// </summary>
        private static readonly JMethod getEnvironment_mid0 = clazz.GetMethod("getEnvironment", "()Ljava/util/Hashtable;");
        private static readonly JMethod getAltName_mid1 = clazz.GetMethod("getAltName", "()Ljavax/naming/Name;");
        private static readonly JMethod getAltNameCtx_mid2 = clazz.GetMethod("getAltNameCtx", "()Ljavax/naming/Context;");
        private static readonly JMethod getRemainingNewName_mid3 = clazz.GetMethod("getRemainingNewName", "()Ljavax/naming/Name;");
        private static readonly JMethod setAltName_mid4 = clazz.GetMethod("setAltName", "(Ljavax/naming/Name;)V");
        private static readonly JMethod setAltNameCtx_mid5 = clazz.GetMethod("setAltNameCtx", "(Ljavax/naming/Context;)V");
        private static readonly JMethod setEnvironment_mid6 = clazz.GetMethod("setEnvironment", "(Ljava/util/Hashtable;)V");
        private static readonly JMethod setRemainingNewName_mid7 = clazz.GetMethod("setRemainingNewName", "(Ljavax/naming/Name;)V");
        public CannotProceedException(global::java.lang.String arg0) : base(ctor0, arg0) { }
        public CannotProceedException() : base(ctor1) { }
        protected CannotProceedException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public CannotProceedException(JObject other) : base(other) { }
        public static JClass JClass { get { return clazz; } }
        public virtual global::java.util.Hashtable getEnvironment()
        {
            // A new Hashtable wrapper is built on each call, so the results of two calls are never
            // the same C# reference.
            return new global::java.util.Hashtable(getEnvironment_mid0.CallObject(this));
        }
        public virtual global::javax.naming.Name getAltName()
        {
            // Name and Context results are wrapped in their JNIImpl classes. Name is an interface
            // here, since CompoundName implements it next to its base class, so a concrete wrapper
            // type is needed.
            return new global::javax.naming.NameJNIImpl(getAltName_mid1.CallObject(this));
        }
        public virtual global::javax.naming.Context getAltNameCtx()
        {
            return new global::javax.naming.ContextJNIImpl(getAltNameCtx_mid2.CallObject(this));
        }
        public virtual global::javax.naming.Name getRemainingNewName()
        {
            return new global::javax.naming.NameJNIImpl(getRemainingNewName_mid3.CallObject(this));
        }
        public virtual void setAltName(global::javax.naming.Name arg0)
        {
            // Setters return nothing and go through CallVoid; the argument object is handed over
            // as is, with no conversion on the C# side.
            setAltName_mid4.CallVoid(this, arg0);
        }
        public virtual void setAltNameCtx(global::javax.naming.Context arg0)
        {
            setAltNameCtx_mid5.CallVoid(this, arg0);
        }
        public virtual void setEnvironment(global::java.util.Hashtable arg0)
        {
            setEnvironment_mid6.CallVoid(this, arg0);
        }
        public virtual void setRemainingNewName(global::javax.naming.Name arg0)
        {
            setRemainingNewName_mid7.CallVoid(this, arg0);
        }
    }
}
