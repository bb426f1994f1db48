/*
 * Wraps the JVM class java.text.Bidi, which computes bidirectional text levels and runs, over
 * Caffeine.Jni. The static constructor sets four direction constants as literals and then resolves
 * the class, three constructors and fifteen methods by JNI signature. Instance methods call their
 * handle with this as the target and only read results the Java object worked out when it was
 * built. requiresBidi and reorderVisually are static and pass null as the target, and
 * createLineBidi hands back a new wrapper around the Java object it returns.
 */
using System;
using Caffeine.Jni;
namespace java.text
{
    public sealed class Bidi : global::java.lang.Object
    {
        private static readonly Caffeine.Jni.JClass clazz;
        /// <summary>
        /// The four direction values are static readonly ints, not const, so they are not
        /// compile-time constants; the static constructor assigns them literally instead of reading
        /// them from the Java class.
        /// </summary>
        public static readonly int DIRECTION_LEFT_TO_RIGHT;
        public static readonly int DIRECTION_RIGHT_TO_LEFT;
        public static readonly int DIRECTION_DEFAULT_LEFT_TO_RIGHT;
        public static readonly int DIRECTION_DEFAULT_RIGHT_TO_LEFT;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JConstructor ctor2;
        private static readonly Caffeine.Jni.JMethod getLength_mid0;
        private static readonly Caffeine.Jni.JMethod isLeftToRight_mid1;
        private static readonly Caffeine.Jni.JMethod getRunLimit_mid2;
        private static readonly Caffeine.Jni.JMethod getRunStart_mid3;
        private static readonly Caffeine.Jni.JMethod isMixed_mid4;
        private static readonly Caffeine.Jni.JMethod baseIsLeftToRight_mid5;
        private static readonly Caffeine.Jni.JMethod createLineBidi_mid6;
        private static readonly Caffeine.Jni.JMethod requiresBidi_mid7;
        private static readonly Caffeine.Jni.JMethod getLevelAt_mid8;
        private static readonly Caffeine.Jni.JMethod getBaseLevel_mid9;
        private static readonly Caffeine.Jni.JMethod getRunCount_mid10;
        private static readonly Caffeine.Jni.JMethod getRunLevel_mid11;
        private static readonly Caffeine.Jni.JMethod isRightToLeft_mid12;
        private static readonly Caffeine.Jni.JMethod reorderVisually_mid13;
        private static readonly Caffeine.Jni.JMethod toString_mid14;
        static Bidi()
        {
            DIRECTION_LEFT_TO_RIGHT = 0;
            DIRECTION_RIGHT_TO_LEFT = 1;
            // Both default values are negative, so they cannot be mistaken for the explicit
            // directions 0 and 1.
            DIRECTION_DEFAULT_LEFT_TO_RIGHT = -2;
            DIRECTION_DEFAULT_RIGHT_TO_LEFT = -1;
            clazz = Caffeine.Jni.JClass.ForName("java/text/Bidi");
            // ([CI[BIII)V is a char array, an int, a byte array and three ints, matching Java's
            // text, text start, embeddings, embedding start, paragraph length and flags.
            ctor0 = clazz.GetConstructor("([CI[BIII)V");
            ctor1 = clazz.GetConstructor("(Ljava/text/AttributedCharacterIterator;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;I)V");
            getLength_mid0 = clazz.GetMethod("getLength", "()I");
            isLeftToRight_mid1 = clazz.GetMethod("isLeftToRight", "()Z");
            getRunLimit_mid2 = clazz.GetMethod("getRunLimit", "(I)I");
            getRunStart_mid3 = clazz.GetMethod("getRunStart", "(I)I");
            isMixed_mid4 = clazz.GetMethod("isMixed", "()Z");
            baseIsLeftToRight_mid5 = clazz.GetMethod("baseIsLeftToRight", "()Z");
            createLineBidi_mid6 = clazz.GetMethod("createLineBidi", "(II)Ljava/text/Bidi;");
            requiresBidi_mid7 = clazz.GetStaticMethod("requiresBidi", "([CII)Z");
            getLevelAt_mid8 = clazz.GetMethod("getLevelAt", "(I)I");
            getBaseLevel_mid9 = clazz.GetMethod("getBaseLevel", "()I");
            getRunCount_mid10 = clazz.GetMethod("getRunCount", "()I");
            getRunLevel_mid11 = clazz.GetMethod("getRunLevel", "(I)I");
            isRightToLeft_mid12 = clazz.GetMethod("isRightToLeft", "()Z");
            // ([BI[Ljava/lang/Object;II)V is a byte array of levels, its start, an Object array,
            // its start and a count.
            reorderVisually_mid13 = clazz.GetStaticMethod("reorderVisually", "([BI[Ljava/lang/Object;II)V");
            toString_mid14 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }

        /// <summary>
        /// The boxed array keeps descriptor order: text, text start, embeddings, embedding start,
        /// paragraph length, flags.
        /// </summary>
        public Bidi(char[] arg0, int arg1, byte[] arg2, int arg3, int arg4, int arg5) : base(ctor0, new object[] {
        arg0, 
        arg1, 
        arg2, 
        arg3, 
        arg4, 
        arg5}) { }

        public Bidi(global::java.text.AttributedCharacterIterator arg0) : base(ctor1, new object[] {
        arg0}) { }

        /// <summary>
        /// arg1 is the flags value, e.g. DIRECTION_DEFAULT_LEFT_TO_RIGHT, which is -2.
        /// </summary>
        public Bidi(global::java.lang.String arg0, int arg1) : base(ctor2, new object[] {
        arg0, 
        arg1}) { }

        protected Bidi(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) { }

        /// <summary>
        /// Wraps an existing Java reference without constructing a new Bidi.
        /// </summary>
        public Bidi(Caffeine.Jni.JObject other) : base(other) { }

        public static new Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }

        public int getLength()
        {
            return getLength_mid0.CallInt(this, new object[] {});
        }

        public bool isLeftToRight()
        {
            return isLeftToRight_mid1.CallBoolean(this, new object[] {});
        }

        /// <summary>
        /// Takes a run index from 0 to getRunCount() minus 1 and returns the offset just past that
        /// run, e.g. run 0 of "abc" with no right-to-left text gives 3.
        /// </summary>
        public int getRunLimit(int arg0)
        {
            return getRunLimit_mid2.CallInt(this, new object[] {
            arg0});
        }

        public int getRunStart(int arg0)
        {
            return getRunStart_mid3.CallInt(this, new object[] {
            arg0});
        }

        public bool isMixed()
        {
            return isMixed_mid4.CallBoolean(this, new object[] {});
        }

        public bool baseIsLeftToRight()
        {
            return baseIsLeftToRight_mid5.CallBoolean(this, new object[] {});
        }

        public global::java.text.Bidi createLineBidi(int arg0, int arg1)
        {
            // arg0 and arg1 are the line's start and limit offsets; the returned reference is
            // wrapped in a new Bidi through the JObject constructor.
            return new global::java.text.Bidi(createLineBidi_mid6.CallObject(this, new object[] {
            arg0, 
            arg1}));
        }

        public static bool requiresBidi(char[] arg0, int arg1, int arg2)
        {
            // Static call with null as the target; the arguments are the text array, a start
            // offset and a limit offset.
            return requiresBidi_mid7.CallBoolean(null, new object[] {
            arg0, 
            arg1, 
            arg2});
        }

        /// <summary>
        /// Unlike getRunLevel, this takes a character offset rather than a run index.
        /// </summary>
        public int getLevelAt(int arg0)
        {
            return getLevelAt_mid8.CallInt(this, new object[] {
            arg0});
        }

        public int getBaseLevel()
        {
            return getBaseLevel_mid9.CallInt(this, new object[] {});
        }

        public int getRunCount()
        {
            return getRunCount_mid10.CallInt(this, new object[] {});
        }

        public int getRunLevel(int arg0)
        {
            return getRunLevel_mid11.CallInt(this, new object[] {
            arg0});
        }

        public bool isRightToLeft()
        {
            return isRightToLeft_mid12.CallBoolean(this, new object[] {});
        }

        public static void reorderVisually(byte[] arg0, int arg1, global::java.lang.Object[] arg2, int arg3, int arg4)
        {
            // Static call with null as the target; the five arguments keep the order of the
            // reorderVisually descriptor.
            reorderVisually_mid13.CallVoid(null, new object[] {
            arg0, 
            arg1, 
            arg2, 
            arg3, 
            arg4});
        }

        public override global::java.lang.String toString()
        {
            return new global::java.lang.String(toString_mid14.CallObject(this, new object[] {}));
        }
    }
}
