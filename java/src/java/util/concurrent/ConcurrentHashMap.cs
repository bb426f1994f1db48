/*
 * Wraps a Java ConcurrentHashMap so C# code can drive it through JNI. The static fields look up
 * the Java class once, then one handle per constructor and method, each chosen by its JVM type
 * descriptor. Constructors pass the matching constructor handle and their arguments to the base
 * class. Each method forwards its arguments through its handle with the call variant that fits the
 * return type, and wraps any returned object reference in a matching C# wrapper type.
 */
namespace java.util.concurrent {
    public class ConcurrentHashMap : AbstractMap, ConcurrentMap, Map, java.io.Serializable {
	    /// <summary>
	    /// The class handle is resolved once, when the type initializes. C# runs static readonly
	    /// initializers in textual order, so it exists before the handle lookups below use it.
	    /// </summary>
	    private static readonly Caffeine.Jni.JClass clazz = Caffeine.Jni.JClass.ForName("java/util/concurrent/ConcurrentHashMap");
	    /// <summary>
	    /// Descriptors follow the JVM format: "(IFI)V" takes int, float, int and returns void,
	    /// which is how every constructor descriptor ends.
	    /// </summary>
	    private static readonly Caffeine.Jni.JConstructor ctor0 = clazz.GetConstructor("(IFI)V");
	    private static readonly Caffeine.Jni.JConstructor ctor1 = clazz.GetConstructor("(IF)V");
	    private static readonly Caffeine.Jni.JConstructor ctor2 = clazz.GetConstructor("(I)V");
	    private static readonly Caffeine.Jni.JConstructor ctor3 = clazz.GetConstructor("()V");
	    private static readonly Caffeine.Jni.JConstructor ctor4 = clazz.GetConstructor("(Ljava/util/Map;)V");
	    /// <summary>
	    /// Java overloads share a name, so the descriptor picks the overload: this two-argument
	    /// remove returns Z (boolean), while remove_mid7 takes one argument and returns an Object.
	    /// </summary>
	    private static readonly Caffeine.Jni.JMethod remove_mid0 = clazz.GetMethod("remove", "(Ljava/lang/Object;Ljava/lang/Object;)Z");
	    private static readonly Caffeine.Jni.JMethod contains_mid1 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
	    /// <summary>
	    /// The three-argument replace returns a boolean. The two-argument form on the next line
	    /// returns an Object reference.
	    /// </summary>
	    private static readonly Caffeine.Jni.JMethod replace_mid2 = clazz.GetMethod("replace", "(Ljava/lang/Object;Ljava/lang/Object;Ljava/lang/Object;)Z");
	    private static readonly Caffeine.Jni.JMethod replace_mid3 = clazz.GetMethod("replace", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/lang/Object;");
	    private static readonly Caffeine.Jni.JMethod putIfAbsent_mid4 = clazz.GetMethod("putIfAbsent", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/lang/Object;");
	    private static readonly Caffeine.Jni.JMethod elements_mid5 = clazz.GetMethod("elements", "()Ljava/util/Enumeration;");
	    private static readonly Caffeine.Jni.JMethod keys_mid6 = clazz.GetMethod("keys", "()Ljava/util/Enumeration;");
	    private static readonly Caffeine.Jni.JMethod remove_mid7 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Ljava/lang/Object;");
	    private static readonly Caffeine.Jni.JMethod get_mid8 = clazz.GetMethod("get", "(Ljava/lang/Object;)Ljava/lang/Object;");
	    private static readonly Caffeine.Jni.JMethod put_mid9 = clazz.GetMethod("put", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/lang/Object;");
	    private static readonly Caffeine.Jni.JMethod values_mid10 = clazz.GetMethod("values", "()Ljava/util/Collection;");
	    private static readonly Caffeine.Jni.JMethod clear_mid11 = clazz.GetMethod("clear", "()V");
	    private static readonly Caffeine.Jni.JMethod isEmpty_mid12 = clazz.GetMethod("isEmpty", "()Z");
	    private static readonly Caffeine.Jni.JMethod size_mid13 = clazz.GetMethod("size", "()I");
	    private static readonly Caffeine.Jni.JMethod entrySet_mid14 = clazz.GetMethod("entrySet", "()Ljava/util/Set;");
	    private static readonly Caffeine.Jni.JMethod putAll_mid15 = clazz.GetMethod("putAll", "(Ljava/util/Map;)V");
	    private static readonly Caffeine.Jni.JMethod keySet_mid16 = clazz.GetMethod("keySet", "()Ljava/util/Set;");
	    private static readonly Caffeine.Jni.JMethod containsKey_mid17 = clazz.GetMethod("containsKey", "(Ljava/lang/Object;)Z");
	    private static readonly Caffeine.Jni.JMethod containsValue_mid18 = clazz.GetMethod("containsValue", "(Ljava/lang/Object;)Z");

        /// <summary>
        /// Each public constructor uses the handle whose descriptor matches its parameters. For
        /// example, (16, 0.75f, 1) goes through ctor0 and "(IFI)V", and the empty form goes through
        /// ctor3 and "()V".
        /// </summary>
        public ConcurrentHashMap(int arg0, float arg1, int arg2) : base(ctor0, arg0, arg1, arg2) { }

        public ConcurrentHashMap(int arg0, float arg1) : base(ctor1, arg0, arg1) { }

        public ConcurrentHashMap(int arg0) : base(ctor2, arg0) { }

        public ConcurrentHashMap() : base(ctor3) { }

        public ConcurrentHashMap(Map arg0) : base(ctor4, arg0) { }

        /// <summary>
        /// Lets a subclass supply any constructor handle together with its argument list, instead
        /// of one of the fixed overloads above.
        /// </summary>
        protected ConcurrentHashMap(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}

        /// <summary>
        /// Builds the wrapper from an existing object passed to the base, without choosing one of
        /// this class's constructor handles.
        /// </summary>
        public ConcurrentHashMap(Caffeine.Jni.JObject other) : base(other) {}

        /// <summary>
        /// Exposes the class handle resolved in the static field to callers outside this type.
        /// </summary>
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }public virtual bool remove(java.lang.Object arg0, java.lang.Object arg1) {
            return remove_mid0.CallBoolean(this, arg0, arg1);
        }

        public virtual bool contains(java.lang.Object arg0) {
            return contains_mid1.CallBoolean(this, arg0);
        }

        public virtual bool replace(java.lang.Object arg0, java.lang.Object arg1, java.lang.Object arg2) {
            return replace_mid2.CallBoolean(this, arg0, arg1, arg2);
        }

        public virtual java.lang.Object replace(java.lang.Object arg0, java.lang.Object arg1) {
            // Object results come back from CallObject and are wrapped in a new java.lang.Object.
            return new java.lang.Object(replace_mid3.CallObject(this, arg0, arg1));
        }

        public virtual java.lang.Object putIfAbsent(java.lang.Object arg0, java.lang.Object arg1) {
            return new java.lang.Object(putIfAbsent_mid4.CallObject(this, arg0, arg1));
        }

        public virtual Enumeration elements() {
            // Enumeration results are wrapped in EnumerationJNIImpl instead of a plain
            // java.lang.Object, so callers get the Enumeration interface.
            return new EnumerationJNIImpl(elements_mid5.CallObject(this));
        }

        public virtual Enumeration keys() {
            return new EnumerationJNIImpl(keys_mid6.CallObject(this));
        }

        /// <summary>
        /// The overrides of the base map members route to handles looked up on this class, so calls
        /// reach the ConcurrentHashMap methods named in the descriptors.
        /// </summary>
        public override java.lang.Object remove(java.lang.Object arg0) {
            return new java.lang.Object(remove_mid7.CallObject(this, arg0));
        }

        public override java.lang.Object get(java.lang.Object arg0) {
            return new java.lang.Object(get_mid8.CallObject(this, arg0));
        }

        public override java.lang.Object put(java.lang.Object arg0, java.lang.Object arg1) {
            return new java.lang.Object(put_mid9.CallObject(this, arg0, arg1));
        }

        public override Collection values() {
            // Collection results are wrapped in CollectionJNIImpl.
            return new CollectionJNIImpl(values_mid10.CallObject(this));
        }

        public override void clear() {
            // The void descriptor "()V" pairs with CallVoid, and nothing comes back.
            clear_mid11.CallVoid(this);
        }

        public override bool isEmpty() {
            return isEmpty_mid12.CallBoolean(this);
        }

        public override int size() {
            // CallInt matches the "()I" descriptor of size.
            return size_mid13.CallInt(this);
        }

        public override Set entrySet() {
            // Set results from both entrySet and keySet are wrapped in SetJNIImpl.
            return new SetJNIImpl(entrySet_mid14.CallObject(this));
        }

        public override void putAll(Map arg0) {
            // The map argument is forwarded unchanged, matching the "(Ljava/util/Map;)V"
            // descriptor.
            putAll_mid15.CallVoid(this, arg0);
        }

        public override Set keySet() {
            return new SetJNIImpl(keySet_mid16.CallObject(this));
        }

        public override bool containsKey(java.lang.Object arg0) {
            return containsKey_mid17.CallBoolean(this, arg0);
        }

        public override bool containsValue(java.lang.Object arg0) {
            return containsValue_mid18.CallBoolean(this, arg0);
        }
    }
}
