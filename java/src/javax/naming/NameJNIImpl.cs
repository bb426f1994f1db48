/*
 * Lets C# code work with any Java javax.naming.Name through JNI by forwarding each call to a
 * method handle resolved on the Name interface. The static constructor looks up the class and all
 * fifteen handles once, and the instance methods share them with this as the receiver. Calls that
 * yield another name wrap the returned reference in a new NameJNIImpl, so chained calls stay
 * inside this proxy type. Other results are wrapped according to their declared Java type: strings
 * as java.lang.String, enumerations as EnumerationJNIImpl, and untyped results as
 * java.lang.Object.
 */
namespace javax.naming {
    public sealed class NameJNIImpl : java.lang.Object, Name, java.lang.Cloneable, java.io.Serializable, java.lang.Comparable {
        private static readonly Caffeine.Jni.JClass clazz;
        /// <summary>
        /// Holds a literal assigned in the static constructor rather than a value read from the
        /// Java class.
        /// </summary>
        public static readonly long serialVersionUID;
        private static readonly Caffeine.Jni.JMethod add_mid0;
        private static readonly Caffeine.Jni.JMethod add_mid1;
        private static readonly Caffeine.Jni.JMethod remove_mid2;
        private static readonly Caffeine.Jni.JMethod get_mid3;
        private static readonly Caffeine.Jni.JMethod clone_mid4;
        private static readonly Caffeine.Jni.JMethod compareTo_mid5;
        private static readonly Caffeine.Jni.JMethod endsWith_mid6;
        private static readonly Caffeine.Jni.JMethod isEmpty_mid7;
        private static readonly Caffeine.Jni.JMethod size_mid8;
        private static readonly Caffeine.Jni.JMethod startsWith_mid9;
        private static readonly Caffeine.Jni.JMethod addAll_mid10;
        private static readonly Caffeine.Jni.JMethod addAll_mid11;
        private static readonly Caffeine.Jni.JMethod getPrefix_mid12;
        private static readonly Caffeine.Jni.JMethod getAll_mid13;
        private static readonly Caffeine.Jni.JMethod getSuffix_mid14;

        static NameJNIImpl() {
            serialVersionUID = -3617482732056931635L;
            clazz = Caffeine.Jni.JClass.ForName("javax/naming/Name");
            // The two add overloads share a name, so only the descriptor separates them; the
            // second handle expects an int position before the string.
            add_mid0 = clazz.GetMethod("add", "(Ljava/lang/String;)Ljavax/naming/Name;");
            add_mid1 = clazz.GetMethod("add", "(ILjava/lang/String;)Ljavax/naming/Name;");
            remove_mid2 = clazz.GetMethod("remove", "(I)Ljava/lang/Object;");
            get_mid3 = clazz.GetMethod("get", "(I)Ljava/lang/String;");
            clone_mid4 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            compareTo_mid5 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
            endsWith_mid6 = clazz.GetMethod("endsWith", "(Ljavax/naming/Name;)Z");
            isEmpty_mid7 = clazz.GetMethod("isEmpty", "()Z");
            size_mid8 = clazz.GetMethod("size", "()I");
            startsWith_mid9 = clazz.GetMethod("startsWith", "(Ljavax/naming/Name;)Z");
            // As with add, the two addAll handles differ only in the leading int position in their
            // descriptors.
            addAll_mid10 = clazz.GetMethod("addAll", "(Ljavax/naming/Name;)Ljavax/naming/Name;");
            addAll_mid11 = clazz.GetMethod("addAll", "(ILjavax/naming/Name;)Ljavax/naming/Name;");
            getPrefix_mid12 = clazz.GetMethod("getPrefix", "(I)Ljavax/naming/Name;");
            getAll_mid13 = clazz.GetMethod("getAll", "()Ljava/util/Enumeration;");
            getSuffix_mid14 = clazz.GetMethod("getSuffix", "(I)Ljavax/naming/Name;");
        }

        public NameJNIImpl(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// The result is a new wrapper around whatever reference Java returns, not this wrapper
        /// instance.
        /// </summary>
        public Name add(java.lang.String arg0) {
            return new NameJNIImpl(add_mid0.CallObject(this, new object[] { arg0 }));
        }

        public Name add(int arg0, java.lang.String arg1) {
            return new NameJNIImpl(add_mid1.CallObject(this, new object[] { arg0, arg1 }));
        }

        /// <summary>
        /// The removed component comes back as an untyped java.lang.Object wrapper, even though get
        /// returns the same kind of component as a java.lang.String.
        /// </summary>
        public java.lang.Object remove(int arg0) {
            return new java.lang.Object(remove_mid2.CallObject(this, new object[] { arg0 }));
        }

        public java.lang.String get(int arg0) {
            return new java.lang.String(get_mid3.CallObject(this, new object[] { arg0 }));
        }

        /// <summary>
        /// The copy is wrapped as a plain java.lang.Object, so a caller who needs Name methods on
        /// it has to wrap the reference as a NameJNIImpl again.
        /// </summary>
        public java.lang.Object clone() {
            return new java.lang.Object(clone_mid4.CallObject(this, new object[0]));
        }

        /// <summary>
        /// The argument goes to Java as an untyped object, so the Java side decides whether it can
        /// be compared and what sign the int result has.
        /// </summary>
        public int compareTo(java.lang.Object arg0) {
            return compareTo_mid5.CallInt(this, new object[] { arg0 });
        }

        public bool endsWith(Name arg0) {
            return endsWith_mid6.CallBoolean(this, new object[] { arg0 });
        }

        public bool isEmpty() {
            return isEmpty_mid7.CallBoolean(this, new object[0]);
        }

        public int size() {
            return size_mid8.CallInt(this, new object[0]);
        }

        public bool startsWith(Name arg0) {
            return startsWith_mid9.CallBoolean(this, new object[] { arg0 });
        }

        public Name addAll(Name arg0) {
            return new NameJNIImpl(addAll_mid10.CallObject(this, new object[] { arg0 }));
        }

        public Name addAll(int arg0, Name arg1) {
            return new NameJNIImpl(addAll_mid11.CallObject(this, new object[] { arg0, arg1 }));
        }

        /// <summary>
        /// With the standard Java Name semantics, for a three-component name a/b/c, getPrefix(1)
        /// yields a and getSuffix(1) yields b/c, so the two results split the name at the same
        /// position.
        /// </summary>
        public Name getPrefix(int arg0) {
            return new NameJNIImpl(getPrefix_mid12.CallObject(this, new object[] { arg0 }));
        }

        /// <summary>
        /// The components are walked through a java.util.EnumerationJNIImpl wrapper, so each
        /// element again arrives as an untyped java.lang.Object.
        /// </summary>
        public java.util.Enumeration getAll() {
            return new java.util.EnumerationJNIImpl(getAll_mid13.CallObject(this, new object[0]));
        }

        public Name getSuffix(int arg0) {
            return new NameJNIImpl(getSuffix_mid14.CallObject(this, new object[] { arg0 }));
        }
    }
}
