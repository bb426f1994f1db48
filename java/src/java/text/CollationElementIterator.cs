/*
 * Gives .NET code access to a Java java.text.CollationElementIterator object through JNI. The
 * static constructor resolves the Java class and one handle per Java method the first time the
 * type is used. Each wrapper method then passes its arguments to its handle and returns the JNI
 * result unchanged. The class declares no instance fields, so next, previous, reset, setOffset and
 * setText all act on one cursor held in the Java object.
 */
namespace java.text {
    using System;
    using Caffeine.Jni;
    
    
    /// <summary>
    /// java.text.CollationElementIterator.
    /// </summary>
    public sealed class CollationElementIterator : java.lang.Object {
        
        /// <summary>
        /// Gets the J class for :
        /// 	java.text.CollationElementIterator
        /// </summary>
        private static readonly JClass clazz;
        
        /// <summary>
        /// Assigned in C# rather than fetched through JNI; compare the ints returned by next and
        /// previous against it.
        /// </summary>
        public static readonly int NULLORDER = -1;
        
        private static readonly JMethod next_mid0;
        
        private static readonly JMethod reset_mid1;
        
        private static readonly JMethod getOffset_mid2;
        
        private static readonly JMethod setOffset_mid3;
        
        private static readonly JMethod previous_mid4;
        
        private static readonly JMethod setText_mid5;
        
        private static readonly JMethod setText_mid6;
        
        private static readonly JMethod primaryOrder_mid7;
        
        private static readonly JMethod secondaryOrder_mid8;
        
        private static readonly JMethod tertiaryOrder_mid9;
        
        private static readonly JMethod getMaxExpansion_mid10;
        
        /// <summary>
        /// C# runs this before any member of the type is used, so every handle is set before a
        /// wrapper calls it. The second argument of each lookup is a JNI signature: "()I" takes
        /// nothing and returns an int, and "(I)V" takes an int and returns nothing.
        /// </summary>
        static CollationElementIterator() {
            clazz = JClass.ForName("java/text/CollationElementIterator");
            next_mid0 = clazz.GetMethod("next", "()I");
            reset_mid1 = clazz.GetMethod("reset", "()V");
            getOffset_mid2 = clazz.GetMethod("getOffset", "()I");
            setOffset_mid3 = clazz.GetMethod("setOffset", "(I)V");
            previous_mid4 = clazz.GetMethod("previous", "()I");
            setText_mid5 = clazz.GetMethod("setText", "(Ljava/text/CharacterIterator;)V");
            setText_mid6 = clazz.GetMethod("setText", "(Ljava/lang/String;)V");
            // These three are Java static methods, so they are looked up with GetStaticMethod and
            // called later with a null target. In their signatures "S" is a Java short, which is
            // why the wrappers use CallShort.
            primaryOrder_mid7 = clazz.GetStaticMethod("primaryOrder", "(I)I");
            secondaryOrder_mid8 = clazz.GetStaticMethod("secondaryOrder", "(I)S");
            tertiaryOrder_mid9 = clazz.GetStaticMethod("tertiaryOrder", "(I)S");
            getMaxExpansion_mid10 = clazz.GetMethod("getMaxExpansion", "(I)I");
        }
        
        /// <summary>
        /// The class is sealed, so only its own code can reach this constructor; outside code gets
        /// an instance by wrapping an existing Java object.
        /// </summary>
        protected CollationElementIterator(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Constructs a new <code>CollationElementIterator</code> that wraps an existing JNI <code>java/text/CollationElementIterator</code> object.
        /// </summary>
        /// <param name="other">
        /// A <code>JObject</code> whose JNI type is assignable to <code>java/text/CollationElementIterator</code>
        /// </param>
        public CollationElementIterator(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        
        public int next() {
            return next_mid0.CallInt(this);
        }
        
        public void reset() {
            reset_mid1.CallVoid(this);
        }
        
        public int getOffset() {
            return getOffset_mid2.CallInt(this);
        }
        
        /// <summary>
        /// Moves the Java-side cursor to a character offset; the next call to next or previous
        /// starts from there, and getOffset reads the position back.
        /// </summary>
        public void setOffset(int arg0) {
            setOffset_mid3.CallVoid(this, arg0);
        }
        
        public int previous() {
            return previous_mid4.CallInt(this);
        }
        
        public void setText(CharacterIterator arg0) {
            setText_mid5.CallVoid(this, arg0);
        }
        
        public void setText(java.lang.String arg0) {
            setText_mid6.CallVoid(this, arg0);
        }
        
        public static int primaryOrder(int arg0) {
            return primaryOrder_mid7.CallInt(null, arg0);
        }
        
        public static short secondaryOrder(int arg0) {
            return secondaryOrder_mid8.CallShort(null, arg0);
        }
        
        public static short tertiaryOrder(int arg0) {
            return tertiaryOrder_mid9.CallShort(null, arg0);
        }
        
        public int getMaxExpansion(int arg0) {
            return getMaxExpansion_mid10.CallInt(this, arg0);
        }
    }
}
