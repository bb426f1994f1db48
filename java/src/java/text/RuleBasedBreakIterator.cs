/*
 * Wraps a Java java.text.RuleBasedBreakIterator and supplies the BreakIterator members through
 * JNI. The static constructor resolves one constructor handle and one method handle per wrapped
 * Java method, and each override forwards to its handle. All position state lives in the Java
 * object: first, last, next, previous, following and preceding move one shared cursor, current
 * reads it, and setText replaces the text. DictionaryBasedBreakIterator extends this class and
 * swaps in its own handles for some of these members.
 */
namespace java.text {
    using System;
    using Caffeine.Jni;
    
    
    /// <summary>
    /// java.text.RuleBasedBreakIterator.
    /// </summary>
    internal class RuleBasedBreakIterator : BreakIterator {
        
        /// <summary>
        /// Gets the J class for :
        /// 	java.text.RuleBasedBreakIterator
        /// </summary>
        private static readonly JClass clazz;
        
        private static readonly JConstructor ctor0;
        
        private static readonly JMethod equals_mid0;
        
        private static readonly JMethod toString_mid1;
        
        private static readonly JMethod hashCode_mid2;
        
        private static readonly JMethod clone_mid3;
        
        private static readonly JMethod next_mid4;
        
        private static readonly JMethod next_mid5;
        
        private static readonly JMethod previous_mid6;
        
        private static readonly JMethod current_mid7;
        
        private static readonly JMethod last_mid8;
        
        private static readonly JMethod first_mid9;
        
        private static readonly JMethod getText_mid10;
        
        private static readonly JMethod setText_mid11;
        
        private static readonly JMethod following_mid12;
        
        private static readonly JMethod preceding_mid13;
        
        private static readonly JMethod isBoundary_mid14;
        
        static RuleBasedBreakIterator() {
            clazz = JClass.ForName("java/text/RuleBasedBreakIterator");
            // The public string constructor uses this handle. Subclasses pass their own handle
            // through the protected constructor, so the class of the Java object follows the C#
            // constructor that was called.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
            clone_mid3 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            // next has two Java overloads, told apart only by signature: "(I)I" takes a count and
            // "()I" takes nothing. Both return an int boundary.
            next_mid4 = clazz.GetMethod("next", "(I)I");
            next_mid5 = clazz.GetMethod("next", "()I");
            previous_mid6 = clazz.GetMethod("previous", "()I");
            current_mid7 = clazz.GetMethod("current", "()I");
            last_mid8 = clazz.GetMethod("last", "()I");
            first_mid9 = clazz.GetMethod("first", "()I");
            getText_mid10 = clazz.GetMethod("getText", "()Ljava/text/CharacterIterator;");
            setText_mid11 = clazz.GetMethod("setText", "(Ljava/text/CharacterIterator;)V");
            following_mid12 = clazz.GetMethod("following", "(I)I");
            preceding_mid13 = clazz.GetMethod("preceding", "(I)I");
            isBoundary_mid14 = clazz.GetMethod("isBoundary", "(I)Z");
        }
        
        public RuleBasedBreakIterator(java.lang.String arg0) : 
                base(ctor0, arg0) {
        }
        
        /// <summary>
        /// DictionaryBasedBreakIterator calls this to create a Java object of its own class while
        /// keeping the inherited wrappers below.
        /// </summary>
        protected RuleBasedBreakIterator(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Constructs a new <code>RuleBasedBreakIterator</code> that wraps an existing JNI <code>java/text/RuleBasedBreakIterator</code> object.
        /// </summary>
        /// <param name="other">
        /// A <code>JObject</code> whose JNI type is assignable to <code>java/text/RuleBasedBreakIterator</code>
        /// </param>
        public RuleBasedBreakIterator(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        
        /// <summary>
        /// Equality and hashing are decided by the Java object, not by whether two C# wrappers are
        /// the same reference.
        /// </summary>
        public override bool equals(java.lang.Object arg0) {
            return equals_mid0.CallBoolean(this, arg0);
        }
        
        public override java.lang.String toString() {
            java.lang.String __ret = new java.lang.String(toString_mid1.CallObject(this));
            return __ret;
        }
        
        public override int hashCode() {
            return hashCode_mid2.CallInt(this);
        }
        
        /// <summary>
        /// The Java copy comes back as a plain java.lang.Object wrapper, not as a
        /// RuleBasedBreakIterator, so this class's members are not available on it as returned.
        /// </summary>
        public override java.lang.Object clone() {
            java.lang.Object __ret = new java.lang.Object(clone_mid3.CallObject(this));
            return __ret;
        }
        
        /// <summary>
        /// Moves the Java cursor by the given number of boundaries, forward for a positive count
        /// and backward for a negative one, and returns the boundary reached.
        /// </summary>
        public override int next(int arg0) {
            return next_mid4.CallInt(this, arg0);
        }
        
        public override int next() {
            return next_mid5.CallInt(this);
        }
        
        public override int previous() {
            return previous_mid6.CallInt(this);
        }
        
        public override int current() {
            return current_mid7.CallInt(this);
        }
        
        public override int last() {
            return last_mid8.CallInt(this);
        }
        
        public override int first() {
            return first_mid9.CallInt(this);
        }
        
        public override CharacterIterator getText() {
            // Each call wraps the returned Java CharacterIterator in a new
            // CharacterIteratorJNIImpl.
            CharacterIterator __ret = new CharacterIteratorJNIImpl(getText_mid10.CallObject(this));
            return __ret;
        }
        
        public override void setText(CharacterIterator arg0) {
            setText_mid11.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// following and preceding take a character offset and return the nearest boundary after or
        /// before it; isBoundary asks whether a given offset is a boundary.
        /// </summary>
        public override int following(int arg0) {
            return following_mid12.CallInt(this, arg0);
        }
        
        public override int preceding(int arg0) {
            return preceding_mid13.CallInt(this, arg0);
        }
        
        public override bool isBoundary(int arg0) {
            return isBoundary_mid14.CallBoolean(this, arg0);
        }
    }
}
