/*
 * Wraps a Java ChoiceFormat object so C# code can use it through JNI. The Java class and one
 * handle per exposed constructor or method are looked up once, in static field initializers, by
 * name and JNI type descriptor. Each wrapper method passes its arguments to the matching handle.
 * Instance methods pass the wrapped object thisJO, and static methods pass null. Returned Java
 * references are wrapped in new C# proxy objects.
 */
using Caffeine.Jni;

namespace java.text
{
    public class ChoiceFormat : NumberFormat
    {
        /// <summary>
        /// Static field initializers run in textual order, and the handle lookups below read clazz,
        /// so this field must stay above them.
        /// </summary>
        private static readonly JClass clazz = JClass.ForName("java/text/ChoiceFormat");

        /// <summary>
        /// ([D[Ljava/lang/String;)V describes a constructor taking double[] and String[] and
        /// returning void; every descriptor here must match the Java signature exactly.
        /// </summary>
        private static readonly JConstructor ctor0 = clazz.GetConstructor("([D[Ljava/lang/String;)V");
        private static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        /// <summary>
        /// The two nextDouble overloads differ only in their descriptors: (DZ)D takes a double and
        /// a boolean, and (D)D takes a double alone.
        /// </summary>
        private static readonly JMethod nextDouble_mid0 = clazz.GetStaticMethod("nextDouble", "(DZ)D");
        private static readonly JMethod nextDouble_mid1 = clazz.GetStaticMethod("nextDouble", "(D)D");
        private static readonly JMethod getFormats_mid2 = clazz.GetMethod("getFormats", "()[Ljava/lang/Object;");
        private static readonly JMethod applyPattern_mid3 = clazz.GetMethod("applyPattern", "(Ljava/lang/String;)V");
        private static readonly JMethod toPattern_mid4 = clazz.GetMethod("toPattern", "()Ljava/lang/String;");
        private static readonly JMethod getLimits_mid5 = clazz.GetMethod("getLimits", "()[D");
        private static readonly JMethod previousDouble_mid6 = clazz.GetStaticMethod("previousDouble", "(D)D");
        private static readonly JMethod setChoices_mid7 = clazz.GetMethod("setChoices", "([D[Ljava/lang/String;)V");
        private static readonly JMethod equals_mid8 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        private static readonly JMethod hashCode_mid9 = clazz.GetMethod("hashCode", "()I");
        private static readonly JMethod clone_mid10 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
        private static readonly JMethod format_mid11 = clazz.GetMethod("format", "(DLjava/lang/StringBuffer;Ljava/text/FieldPosition;)Ljava/lang/StringBuffer;");
        private static readonly JMethod format_mid12 = clazz.GetMethod("format", "(JLjava/lang/StringBuffer;Ljava/text/FieldPosition;)Ljava/lang/StringBuffer;");
        private static readonly JMethod parse_mid13 = clazz.GetMethod("parse", "(Ljava/lang/String;Ljava/text/ParsePosition;)Ljava/lang/Number;");
        /// <summary>
        /// Limits and formats pair by index. With limits {0, 1, 2} and formats {"none", "one",
        /// "many"}, Java picks the last limit not above the value, so 1.5 formats as "one".
        /// </summary>
        public ChoiceFormat(double[] arg0, java.lang.String[] arg1) : base(ctor0, arg0, arg1)
        {
        }
        /// <summary>
        /// Takes a pattern such as "0#none|1#one|1&lt;many", where # marks an inclusive limit and
        /// &lt; an exclusive one. With that pattern, 1 gives "one" and 1.5 gives "many".
        /// </summary>
        public ChoiceFormat(java.lang.String arg0) : base(ctor1, arg0)
        {
        }
        /// <summary>
        /// Lets subclasses pass their own constructor handle and arguments up to the base class.
        /// </summary>
        protected ChoiceFormat(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        /// <summary>
        /// Wraps an existing Java reference instead of creating a new Java object.
        /// </summary>
        public ChoiceFormat(JObject other) : base(other)
        {
        }
        /// <summary>
        /// Hides the inherited JClass property, so this type reports java/text/ChoiceFormat and not
        /// its base class.
        /// </summary>
        public new static JClass JClass => clazz;
        /// <summary>
        /// The boolean chooses the direction: true gives the next larger representable double, and
        /// false gives the next smaller one.
        /// </summary>
        public static double nextDouble(double arg0, bool arg1)
        {
            var __jni_value = nextDouble_mid0.CallDouble(null, arg0, arg1);
            return __jni_value;
        }

        /// <summary>
        /// Returns the smallest double above the argument, which turns an inclusive limit into an
        /// exclusive one; previousDouble goes the other way.
        /// </summary>
        public static double nextDouble(double arg0)
        {
            var __jni_value = nextDouble_mid1.CallDouble(null, arg0);
            return __jni_value;
        }

        public virtual java.lang.Object[] getFormats()
        {
            // The Java array is wrapped, and its Elements are cast by way of object, so the type
            // check happens at run time.
            var __jni_value_array = new JObjectArray(getFormats_mid2.CallObject(thisJO));
            return (java.lang.Object[])(object)__jni_value_array.Elements;
        }

        public virtual void applyPattern(java.lang.String arg0)
        {
            applyPattern_mid3.CallVoid(thisJO, arg0);
        }

        public virtual java.lang.String toPattern()
        {
            var __jni_value_conv = new java.lang.String(toPattern_mid4.CallObject(thisJO));
            return __jni_value_conv;
        }

        public virtual double[] getLimits()
        {
            var __jni_value_array = new JDoubleArray(getLimits_mid5.CallObject(thisJO));
            return (double[])(object)__jni_value_array.Elements;
        }

        public static double previousDouble(double arg0)
        {
            var __jni_value = previousDouble_mid6.CallDouble(null, arg0);
            return __jni_value;
        }

        /// <summary>
        /// Replaces limits and formats together, so the two arrays stay paired by index.
        /// </summary>
        public virtual void setChoices(double[] arg0, java.lang.String[] arg1)
        {
            setChoices_mid7.CallVoid(thisJO, arg0, arg1);
        }

        public override bool equals(java.lang.Object arg0)
        {
            var __jni_value = equals_mid8.CallBoolean(thisJO, arg0);
            return __jni_value;
        }

        public override int hashCode()
        {
            var __jni_value = hashCode_mid9.CallInt(thisJO);
            return __jni_value;
        }

        public override java.lang.Object clone()
        {
            var __jni_value_conv = new java.lang.Object(clone_mid10.CallObject(thisJO));
            return __jni_value_conv;
        }

        /// <summary>
        /// Implements the abstract double overload from NumberFormat. The caller's StringBuffer
        /// goes to Java, and the returned buffer is wrapped in a new proxy.
        /// </summary>
        public override java.lang.StringBuffer format(double arg0, java.lang.StringBuffer arg1, java.text.FieldPosition arg2)
        {
            var __jni_value_conv = new java.lang.StringBuffer(format_mid11.CallObject(thisJO, arg0, arg1, arg2));
            return __jni_value_conv;
        }

        public override java.lang.StringBuffer format(long arg0, java.lang.StringBuffer arg1, java.text.FieldPosition arg2)
        {
            var __jni_value_conv = new java.lang.StringBuffer(format_mid12.CallObject(thisJO, arg0, arg1, arg2));
            return __jni_value_conv;
        }

        /// <summary>
        /// The result is wrapped in NumberJNIImpl, a concrete proxy, because Java declares the
        /// return type as Number.
        /// </summary>
        public override java.lang.Number parse(java.lang.String arg0, java.text.ParsePosition arg1)
        {
            var __jni_value_conv = new java.lang.NumberJNIImpl(parse_mid13.CallObject(thisJO, arg0, arg1));
            return __jni_value_conv;
        }
    }
}
