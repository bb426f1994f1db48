/*
 * Wraps a Java java.text.DictionaryBasedBreakIterator as a subclass of the RuleBasedBreakIterator
 * wrapper. It resolves its own handles for previous, last, first, setText, following and
 * preceding, and overrides those members to use them. Members it does not override, such as next,
 * current, getText and isBoundary, are inherited and use the handles RuleBasedBreakIterator looked
 * up on its own Java class.
 */
namespace java.text {
    using System;
    using Caffeine.Jni;
    
    
    /// <summary>
    /// java.text.DictionaryBasedBreakIterator.
    /// </summary>
    internal class DictionaryBasedBreakIterator : RuleBasedBreakIterator {
        
        /// <summary>
        /// Gets the J class for :
        /// 	java.text.DictionaryBasedBreakIterator
        /// </summary>
        private static readonly JClass clazz;
        
        private static readonly JConstructor ctor0;
        
        private static readonly JMethod previous_mid0;
        
        private static readonly JMethod last_mid1;
        
        private static readonly JMethod first_mid2;
        
        private static readonly JMethod setText_mid3;
        
        private static readonly JMethod following_mid4;
        
        private static readonly JMethod preceding_mid5;
        
        static DictionaryBasedBreakIterator() {
            clazz = JClass.ForName("java/text/DictionaryBasedBreakIterator");
            // This constructor takes two Java strings. The public two-string constructor passes
            // this handle up the base chain, so the Java object created is of this subclass and
            // not of the rule-based base.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
            previous_mid0 = clazz.GetMethod("previous", "()I");
            last_mid1 = clazz.GetMethod("last", "()I");
            first_mid2 = clazz.GetMethod("first", "()I");
            setText_mid3 = clazz.GetMethod("setText", "(Ljava/text/CharacterIterator;)V");
            following_mid4 = clazz.GetMethod("following", "(I)I");
            preceding_mid5 = clazz.GetMethod("preceding", "(I)I");
        }
        
        public DictionaryBasedBreakIterator(java.lang.String arg0, java.lang.String arg1) : 
                base(ctor0, arg0, arg1) {
        }
        
        /// <summary>
        /// Lets a further subclass supply its own Java constructor handle in the same way.
        /// </summary>
        protected DictionaryBasedBreakIterator(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Constructs a new <code>DictionaryBasedBreakIterator</code> that wraps an existing JNI <code>java/text/DictionaryBasedBreakIterator</code> object.
        /// </summary>
        /// <param name="other">
        /// A <code>JObject</code> whose JNI type is assignable to <code>java/text/DictionaryBasedBreakIterator</code>
        /// </param>
        public DictionaryBasedBreakIterator(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        
        public override int previous() {
            return previous_mid0.CallInt(this);
        }
        
        public override int last() {
            return last_mid1.CallInt(this);
        }
        
        public override int first() {
            return first_mid2.CallInt(this);
        }
        
        public override void setText(CharacterIterator arg0) {
            setText_mid3.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// following and preceding take a character offset and return the boundary the Java
        /// iterator finds after or before it; the Java cursor moves there as well.
        /// </summary>
        public override int following(int arg0) {
            return following_mid4.CallInt(this, arg0);
        }
        
        public override int preceding(int arg0) {
            return preceding_mid5.CallInt(this, arg0);
        }
    }
}
