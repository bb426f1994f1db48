/*
 * Exposes the Java Adler32 checksum to C#: the static constructor resolves the class, its
 * no-argument constructor and each method once, and every instance method forwards to the Java
 * object with this as receiver. The running checksum lives in the Java object, and this class adds
 * no instance fields, so a typical cycle is construct, call update any number of times, read
 * getValue, then reset to start again.
 */
using Caffeine.Jni;
using java.lang;
namespace java.util.zip
{
    public class Adler32 : Object, Checksum
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getValue_mid0;
        private static readonly JMethod reset_mid1;
        private static readonly JMethod update_mid2;
        private static readonly JMethod update_mid3;
        private static readonly JMethod update_mid4;
        /// <summary>
        /// The strings after each name are JNI signatures; for example ([BII)V is a byte array plus
        /// two ints returning void, which is how the three update overloads are told apart.
        /// </summary>
        static Adler32()
        {
            clazz = JClass.ForName("java/util/zip/Adler32");
            ctor0 = clazz.GetConstructor("()V");
            getValue_mid0 = clazz.GetMethod("getValue", "()J");
            reset_mid1 = clazz.GetMethod("reset", "()V");
            update_mid2 = clazz.GetMethod("update", "([BII)V");
            update_mid3 = clazz.GetMethod("update", "([B)V");
            update_mid4 = clazz.GetMethod("update", "(I)V");
        }

        public Adler32() : base(ctor0)
        {
        }

        protected Adler32(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public Adler32(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        public virtual long getValue()
        {
            long res = getValue_mid0.CallLong(this);
            return res;
        }

        public virtual void reset()
        {
            reset_mid1.CallVoid(this);
        }

        public virtual void update(byte[] arg0, int arg1, int arg2)
        {
            update_mid2.CallVoid(this, arg0, arg1, arg2);
        }

        public virtual void update(byte[] arg0)
        {
            update_mid3.CallVoid(this, arg0);
        }

        public virtual void update(int arg0)
        {
            update_mid4.CallVoid(this, arg0);
        }
    }
}
