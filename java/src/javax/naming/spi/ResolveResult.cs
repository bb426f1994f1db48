/*
 * Proxies the Java javax.naming.spi.ResolveResult, which pairs a resolved object with the part of
 * a name left to resolve. Instances are created in Java through one of two constructor handles or
 * wrap an existing reference. Every getter and setter forwards through a method handle cached by
 * the static constructor, so all state stays in the Java object and this class holds only the
 * reference. Name values that come back are wrapped as NameJNIImpl, which works for any Java Name
 * implementation because its handles are resolved on the interface.
 */
namespace javax.naming.spi {
    public class ResolveResult : java.lang.Object, java.io.Serializable {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JMethod getRemainingName_mid0;
        private static readonly Caffeine.Jni.JMethod getResolvedObj_mid1;
        private static readonly Caffeine.Jni.JMethod setRemainingName_mid2;
        private static readonly Caffeine.Jni.JMethod appendRemainingComponent_mid3;
        private static readonly Caffeine.Jni.JMethod appendRemainingName_mid4;
        private static readonly Caffeine.Jni.JMethod setResolvedObj_mid5;

        static ResolveResult() {
            clazz = Caffeine.Jni.JClass.ForName("javax/naming/spi/ResolveResult");
            // The two constructors differ only in how the remaining name is given, as a Name or as
            // a String, and C# overload resolution on the second argument picks the matching
            // handle.
            ctor0 = clazz.GetConstructor("(Ljava/lang/Object;Ljavax/naming/Name;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/Object;Ljava/lang/String;)V");
            getRemainingName_mid0 = clazz.GetMethod("getRemainingName", "()Ljavax/naming/Name;");
            getResolvedObj_mid1 = clazz.GetMethod("getResolvedObj", "()Ljava/lang/Object;");
            setRemainingName_mid2 = clazz.GetMethod("setRemainingName", "(Ljavax/naming/Name;)V");
            appendRemainingComponent_mid3 = clazz.GetMethod("appendRemainingComponent", "(Ljava/lang/String;)V");
            appendRemainingName_mid4 = clazz.GetMethod("appendRemainingName", "(Ljavax/naming/Name;)V");
            setResolvedObj_mid5 = clazz.GetMethod("setResolvedObj", "(Ljava/lang/Object;)V");
        }

        public ResolveResult(java.lang.Object arg0, Name arg1) : base(ctor0, new object[] { arg0, arg1 }) {
        }

        public ResolveResult(java.lang.Object arg0, java.lang.String arg1) : base(ctor1, new object[] { arg0, arg1 }) {
        }

        /// <summary>
        /// Lets subclasses create the Java object with their own constructor handle and arguments.
        /// </summary>
        protected ResolveResult(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        public ResolveResult(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }

        public virtual Name getRemainingName() {
            // A new wrapper is made on each call, so two calls yield distinct C# objects even when
            // Java returns the same reference.
            return new NameJNIImpl(getRemainingName_mid0.CallObject(this, new object[0]));
        }

        public virtual java.lang.Object getResolvedObj() {
            return new java.lang.Object(getResolvedObj_mid1.CallObject(this, new object[0]));
        }

        public virtual void setRemainingName(Name arg0) {
            setRemainingName_mid2.CallVoid(this, new object[] { arg0 });
        }

        /// <summary>
        /// Passes a single component string to Java, while appendRemainingName below passes a whole
        /// Name.
        /// </summary>
        public virtual void appendRemainingComponent(java.lang.String arg0) {
            appendRemainingComponent_mid3.CallVoid(this, new object[] { arg0 });
        }

        public virtual void appendRemainingName(Name arg0) {
            appendRemainingName_mid4.CallVoid(this, new object[] { arg0 });
        }

        public virtual void setResolvedObj(java.lang.Object arg0) {
            setResolvedObj_mid5.CallVoid(this, new object[] { arg0 });
        }
    }
}
