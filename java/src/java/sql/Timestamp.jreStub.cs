/*
 * Binds Timestamp to the JVM. The static constructor resolves the class, both constructors and
 * every method by JNI signature. Each instance method forwards to the Java object with this
 * wrapper as the target. Methods found only on Timestamp are virtual. Those shared with
 * java.util.Date override the base wrapper, so calls made through a Date reference still reach the
 * Timestamp versions. valueOf is the one static call, and it builds a new wrapper around the
 * reference it gets back.
 */
using Caffeine.Jni;

namespace java.sql
{
    public partial class Timestamp
    {
        private static readonly JMethod equals_mid0, compareTo_mid1, valueOf_mid2, after_mid3, before_mid4, getNanos_mid5, setNanos_mid6, equals_mid7, toString_mid8, hashCode_mid9, compareTo_mid10, compareTo_mid11, getTime_mid12, setTime_mid13;

        static Timestamp()
        {
            clazz = JClass.ForName("java/sql/Timestamp");
            // The public constructors pass ctor0 and ctor1 to the base class, so both must be set
            // before the first Timestamp is built.
            ctor0 = clazz.GetConstructor("(IIIIIII)V");
            ctor1 = clazz.GetConstructor("(J)V");
            // equals and compareTo are each resolved under several signatures. The Timestamp, Date
            // and Object overloads are distinct Java methods, so each gets its own handle.
            equals_mid0 = clazz.GetMethod("equals", "(Ljava/sql/Timestamp;)Z");
            compareTo_mid1 = clazz.GetMethod("compareTo", "(Ljava/sql/Timestamp;)I");
            // GetStaticMethod is used because valueOf belongs to the class rather than to an
            // instance.
            valueOf_mid2 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/sql/Timestamp;");
            after_mid3 = clazz.GetMethod("after", "(Ljava/sql/Timestamp;)Z");
            before_mid4 = clazz.GetMethod("before", "(Ljava/sql/Timestamp;)Z");
            getNanos_mid5 = clazz.GetMethod("getNanos", "()I");
            setNanos_mid6 = clazz.GetMethod("setNanos", "(I)V");
            equals_mid7 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid8 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid9 = clazz.GetMethod("hashCode", "()I");
            compareTo_mid10 = clazz.GetMethod("compareTo", "(Ljava/util/Date;)I");
            compareTo_mid11 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
            getTime_mid12 = clazz.GetMethod("getTime", "()J");
            setTime_mid13 = clazz.GetMethod("setTime", "(J)V");
        }
        /// <summary>
        /// C# overload resolution picks this method when the argument's static type is Timestamp.
        /// An argument typed as java.lang.Object goes to the overriding equals instead.
        /// </summary>
        public virtual bool equals(Timestamp arg0)
        {
            var res = equals_mid0.CallBoolean(this, arg0);
            return res;
        }

        public virtual int compareTo(Timestamp arg0)
        {
            var res = compareTo_mid1.CallInt(this, arg0);
            return res;
        }

        public static Timestamp valueOf(java.lang.String arg0)
        {
            // The null target goes with the static handle. The returned reference is wrapped
            // through the JObject constructor, so no second Java Timestamp is created.
            var res = new Timestamp(valueOf_mid2.CallObject(null, arg0));
            return res;
        }

        public virtual bool after(Timestamp arg0)
        {
            var res = after_mid3.CallBoolean(this, arg0);
            return res;
        }

        public virtual bool before(Timestamp arg0)
        {
            var res = before_mid4.CallBoolean(this, arg0);
            return res;
        }

        public virtual int getNanos()
        {
            // The Java int comes back directly through CallInt.
            var res = getNanos_mid5.CallInt(this);
            return res;
        }

        public virtual void setNanos(int arg0)
        {
            setNanos_mid6.CallVoid(this, arg0);
        }

        public override bool equals(java.lang.Object arg0)
        {
            var res = equals_mid7.CallBoolean(this, arg0);
            return res;
        }

        public override java.lang.String toString()
        {
            var res = new java.lang.String(toString_mid8.CallObject(this));
            return res;
        }

        public override int hashCode()
        {
            var res = hashCode_mid9.CallInt(this);
            return res;
        }

        /// <summary>
        /// Overrides the Date wrapper's compareTo, so a Date-typed call on a Timestamp still runs
        /// the Timestamp comparison in Java.
        /// </summary>
        public override int compareTo(java.util.Date arg0)
        {
            var res = compareTo_mid10.CallInt(this, arg0);
            return res;
        }

        /// <summary>
        /// Reached when the argument is known only as java.lang.Object. The Java method decides how
        /// to compare it.
        /// </summary>
        public override int compareTo(java.lang.Object arg0)
        {
            var res = compareTo_mid11.CallInt(this, arg0);
            return res;
        }

        public override long getTime()
        {
            // The J in the ()J signature is a Java long, read with CallLong.
            var res = getTime_mid12.CallLong(this);
            return res;
        }

        public override void setTime(long arg0)
        {
            setTime_mid13.CallVoid(this, arg0);
        }
    }
}
