/*
 * Gives C# a concrete BreakIterator for break iterator objects that already live in the JVM. The
 * method handles are resolved on the abstract java/text/BreakIterator class, and the only
 * constructor wraps an existing reference. So every instance comes from a Java reference, and one
 * set of handles serves whatever iterator object it wraps. Each override boxes its arguments and
 * calls its handle with this as the target, and getText wraps its result in
 * CharacterIteratorJNIImpl.
 */
using Caffeine.Jni;
namespace java.text
{
    public sealed class BreakIteratorJNIImpl : global::java.text.BreakIterator
    {
        private static readonly Caffeine.Jni.JClass clazz;
        /// <summary>
        /// Set as the literal -1, the value Java break iterators return when no further boundary
        /// exists.
        /// </summary>
        public static readonly int DONE;
        private static readonly Caffeine.Jni.JMethod next_mid1;
        private static readonly Caffeine.Jni.JMethod next_mid2;
        private static readonly Caffeine.Jni.JMethod previous_mid3;
        private static readonly Caffeine.Jni.JMethod current_mid4;
        private static readonly Caffeine.Jni.JMethod last_mid6;
        private static readonly Caffeine.Jni.JMethod first_mid7;
        private static readonly Caffeine.Jni.JMethod getText_mid8;
        private static readonly Caffeine.Jni.JMethod setText_mid9;
        private static readonly Caffeine.Jni.JMethod following_mid11;
        static BreakIteratorJNIImpl()
        {
            DONE = -1;
            clazz = Caffeine.Jni.JClass.ForName("java/text/BreakIterator");
            next_mid1 = clazz.GetMethod("next", "(I)I");
            next_mid2 = clazz.GetMethod("next", "()I");
            previous_mid3 = clazz.GetMethod("previous", "()I");
            current_mid4 = clazz.GetMethod("current", "()I");
            last_mid6 = clazz.GetMethod("last", "()I");
            first_mid7 = clazz.GetMethod("first", "()I");
            getText_mid8 = clazz.GetMethod("getText", "()Ljava/text/CharacterIterator;");
            setText_mid9 = clazz.GetMethod("setText", "(Ljava/text/CharacterIterator;)V");
            following_mid11 = clazz.GetMethod("following", "(I)I");
        }

        /// <summary>
        /// The only constructor, so a new iterator cannot be created from C# here, only wrapped.
        /// </summary>
        public BreakIteratorJNIImpl(Caffeine.Jni.JObject other) : base(other) { }

        public override int next(int arg0)
        {
            return next_mid1.CallInt(this, new object[] {
            arg0});
        }

        public override int next()
        {
            return next_mid2.CallInt(this, new object[] {});
        }

        public override int previous()
        {
            return previous_mid3.CallInt(this, new object[] {});
        }

        public override int current()
        {
            return current_mid4.CallInt(this, new object[] {});
        }

        public override int last()
        {
            return last_mid6.CallInt(this, new object[] {});
        }

        public override int first()
        {
            return first_mid7.CallInt(this, new object[] {});
        }

        public override global::java.text.CharacterIterator getText()
        {
            // The returned reference is wrapped in CharacterIteratorJNIImpl to satisfy the
            // declared CharacterIterator return type.
            return new global::java.text.CharacterIteratorJNIImpl(getText_mid8.CallObject(this, new object[] {}));
        }

        public override void setText(global::java.text.CharacterIterator arg0)
        {
            setText_mid9.CallVoid(this, new object[] {
            arg0});
        }

        public override int following(int arg0)
        {
            // Takes a character offset and returns the first boundary after it, or DONE.
            return following_mid11.CallInt(this, new object[] {
            arg0});
        }
    }
}
