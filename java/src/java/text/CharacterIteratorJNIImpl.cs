/*
 * Wraps a Java CharacterIterator reference and forwards each navigation call through JNI. The
 * static constructor resolves the interface's methods once. Each call then crosses into Java,
 * where the iterator's position lives, so the wrapper keeps no index of its own. Calls that move
 * the position (next, previous, first, last, setIndex) change what current and getIndex return
 * afterward.
 */
using java.lang;
using Caffeine.Jni;

namespace java.text 
{    
    sealed public class CharacterIteratorJNIImpl : java.lang.Object, CharacterIterator    
    {
        static readonly JClass clazz;
        /// <summary>
        /// Same value as Java's CharacterIterator.DONE. Compare results of next, previous, current,
        /// first and last against it to detect running off either end or an empty range.
        /// </summary>
        public static readonly char DONE = '\uffff';
        static readonly JMethod clone_mid0;
        static readonly JMethod next_mid1;
        static readonly JMethod previous_mid2;
        static readonly JMethod current_mid3;
        static readonly JMethod getIndex_mid4;
        static readonly JMethod last_mid5;
        static readonly JMethod first_mid6;
        static readonly JMethod getBeginIndex_mid7;
        static readonly JMethod getEndIndex_mid8;
        static readonly JMethod setIndex_mid9;
        static CharacterIteratorJNIImpl()
        {
            clazz = JClass.ForName("java/text/CharacterIterator");
            clone_mid0 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            next_mid1 = clazz.GetMethod("next", "()C");
            previous_mid2 = clazz.GetMethod("previous", "()C");
            current_mid3 = clazz.GetMethod("current", "()C");
            getIndex_mid4 = clazz.GetMethod("getIndex", "()I");
            last_mid5 = clazz.GetMethod("last", "()C");
            first_mid6 = clazz.GetMethod("first", "()C");
            getBeginIndex_mid7 = clazz.GetMethod("getBeginIndex", "()I");
            getEndIndex_mid8 = clazz.GetMethod("getEndIndex", "()I");
            setIndex_mid9 = clazz.GetMethod("setIndex", "(I)C");
        }
        public CharacterIteratorJNIImpl(JObject other) : base(other)
        {
        }
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        /// <summary>
        /// The copy is a separate Java iterator with its own position. It comes back as a plain
        /// java.lang.Object wrapper, not as a CharacterIteratorJNIImpl.
        /// </summary>
        public java.lang.Object clone()
        {
            CharacterIteratorJNIImpl local = this;
            java.lang.Object retVal;
            retVal = new java.lang.Object(clone_mid0.CallObject(local));
            return retVal;
        }
        public char next()
        {
            char retVal = next_mid1.CallChar(this);
            return retVal;
        }
        public char previous()
        {
            char retVal = previous_mid2.CallChar(this);
            return retVal;
        }
        public char current()
        {
            char retVal = current_mid3.CallChar(this);
            return retVal;
        }
        public int getIndex()
        {
            int retVal = getIndex_mid4.CallInt(this);
            return retVal;
        }
        public char last()
        {
            char retVal = last_mid5.CallChar(this);
            return retVal;
        }
        public char first()
        {
            char retVal = first_mid6.CallChar(this);
            return retVal;
        }
        public int getBeginIndex()
        {
            int retVal = getBeginIndex_mid7.CallInt(this);
            return retVal;
        }
        /// <summary>
        /// The end index is one past the last character, so getEndIndex() - getBeginIndex() gives
        /// the length.
        /// </summary>
        public int getEndIndex()
        {
            int retVal = getEndIndex_mid8.CallInt(this);
            return retVal;
        }
        /// <summary>
        /// Moves to index arg0 and returns the character there. Valid indexes run from
        /// getBeginIndex to getEndIndex inclusive. For text "abc", setIndex(1) returns 'b' and
        /// setIndex(3) returns DONE. Per Java, indexes outside that range throw.
        /// </summary>
        public char setIndex(int arg0)
        {
            CharacterIteratorJNIImpl local = this;
            char retVal;
            retVal = setIndex_mid9.CallChar(local, arg0);
            return retVal;
        }
    }
}
