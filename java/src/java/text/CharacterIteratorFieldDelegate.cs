/*
 * Forwards calls from C# to a Java java/text/CharacterIteratorFieldDelegate object: getIterator
 * and two overloads of formatted, all resolved once by the static constructor. No public
 * constructor creates a new Java object. Instances come from wrapping an existing reference or
 * from a subclass that passes its own Java constructor.
 */
using Caffeine.Jni;

namespace java.text {

    
    internal class CharacterIteratorFieldDelegate : java.lang.Object {
        
        
        private static readonly JClass clazz;
        
        
        private static readonly JMethod getIterator_mid0;
        
        
        private static readonly JMethod formatted_mid1;
        
        
        private static readonly JMethod formatted_mid2;
        
        
        static CharacterIteratorFieldDelegate() {
            clazz = JClass.ForName("java/text/CharacterIteratorFieldDelegate");
            getIterator_mid0 = clazz.GetMethod("getIterator", "(Ljava/lang/String;)Ljava/text/AttributedCharacterIterator;");
            // In "Ljava/text/Format$Field;" the dollar sign names the nested class Field of
            // Format, which the C# signatures spell Format.Field.
            formatted_mid1 = clazz.GetMethod("formatted", "(Ljava/text/Format$Field;Ljava/lang/Object;IILjava/lang/StringBuffer;)V");
            formatted_mid2 = clazz.GetMethod("formatted", "(ILjava/text/Format$Field;Ljava/lang/Object;IILjava/lang/StringBuffer;)V");
        }
        
        protected CharacterIteratorFieldDelegate(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public CharacterIteratorFieldDelegate(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        
        public virtual AttributedCharacterIterator getIterator(java.lang.String arg0) {
            // Each call wraps the returned Java iterator in a new
            // AttributedCharacterIteratorJNIImpl.
            return new AttributedCharacterIteratorJNIImpl(getIterator_mid0.CallObject(this, arg0));
        }
        
        public virtual void formatted(Format.Field arg0, java.lang.Object arg1, int arg2, int arg3, java.lang.StringBuffer arg4) {
            formatted_mid1.CallVoid(this, arg0, arg1, arg2, arg3, arg4);
        }
        
        /// <summary>
        /// This overload differs only by a leading int, which matches the second descriptor, and C#
        /// picks it by argument count.
        /// </summary>
        public virtual void formatted(int arg0, Format.Field arg1, java.lang.Object arg2, int arg3, int arg4, java.lang.StringBuffer arg5) {
            formatted_mid2.CallVoid(this, arg0, arg1, arg2, arg3, arg4, arg5);
        }
    }
}
