/*
 * Lets C# call into a Java annotation-value visitor: each method forwards its arguments to the
 * matching Java method on the wrapped object and returns the result. The static constructor binds
 * all sixteen methods once by name and JNI signature, and because the lookup is on the interface,
 * the calls reach whatever Java class implements it. Every result, whatever its Java type, comes
 * back wrapped as a plain Object, so the C# static type says nothing more about it. The trailing
 * Object argument is the visitor's extra parameter, passed through untouched.
 */
using Caffeine.Jni;
using java.lang;
using java.util;
using javax.lang.model;
using javax.lang.model.element;
using javax.lang.model.type;
namespace javax.lang.model.element
{
    public sealed class AnnotationValueVisitorJNIImpl : Object, AnnotationValueVisitor
    {
        private static readonly JClass clazz;
        private static readonly JMethod visit_mid0;
        private static readonly JMethod visit_mid1;
        private static readonly JMethod visitUnknown_mid2;
        private static readonly JMethod visitAnnotation_mid3;
        private static readonly JMethod visitArray_mid4;
        private static readonly JMethod visitBoolean_mid5;
        private static readonly JMethod visitByte_mid6;
        private static readonly JMethod visitChar_mid7;
        private static readonly JMethod visitDouble_mid8;
        private static readonly JMethod visitEnumConstant_mid9;
        private static readonly JMethod visitFloat_mid10;
        private static readonly JMethod visitInt_mid11;
        private static readonly JMethod visitLong_mid12;
        private static readonly JMethod visitShort_mid13;
        private static readonly JMethod visitString_mid14;
        private static readonly JMethod visitType_mid15;
        static AnnotationValueVisitorJNIImpl()
        {
            clazz = JClass.ForName("javax/lang/model/element/AnnotationValueVisitor");
            // The two visit overloads share one name and differ only in whether the extra Object
            // parameter is present; the signatures are what keep them apart.
            visit_mid0 = clazz.GetMethod("visit", "(Ljavax/lang/model/element/AnnotationValue;Ljava/lang/Object;)Ljava/lang/Object;");
            visit_mid1 = clazz.GetMethod("visit", "(Ljavax/lang/model/element/AnnotationValue;)Ljava/lang/Object;");
            visitUnknown_mid2 = clazz.GetMethod("visitUnknown", "(Ljavax/lang/model/element/AnnotationValue;Ljava/lang/Object;)Ljava/lang/Object;");
            visitAnnotation_mid3 = clazz.GetMethod("visitAnnotation", "(Ljavax/lang/model/element/AnnotationMirror;Ljava/lang/Object;)Ljava/lang/Object;");
            visitArray_mid4 = clazz.GetMethod("visitArray", "(Ljava/util/List;Ljava/lang/Object;)Ljava/lang/Object;");
            visitBoolean_mid5 = clazz.GetMethod("visitBoolean", "(ZLjava/lang/Object;)Ljava/lang/Object;");
            visitByte_mid6 = clazz.GetMethod("visitByte", "(BLjava/lang/Object;)Ljava/lang/Object;");
            visitChar_mid7 = clazz.GetMethod("visitChar", "(CLjava/lang/Object;)Ljava/lang/Object;");
            visitDouble_mid8 = clazz.GetMethod("visitDouble", "(DLjava/lang/Object;)Ljava/lang/Object;");
            visitEnumConstant_mid9 = clazz.GetMethod("visitEnumConstant", "(Ljavax/lang/model/element/VariableElement;Ljava/lang/Object;)Ljava/lang/Object;");
            visitFloat_mid10 = clazz.GetMethod("visitFloat", "(FLjava/lang/Object;)Ljava/lang/Object;");
            visitInt_mid11 = clazz.GetMethod("visitInt", "(ILjava/lang/Object;)Ljava/lang/Object;");
            visitLong_mid12 = clazz.GetMethod("visitLong", "(JLjava/lang/Object;)Ljava/lang/Object;");
            visitShort_mid13 = clazz.GetMethod("visitShort", "(SLjava/lang/Object;)Ljava/lang/Object;");
            visitString_mid14 = clazz.GetMethod("visitString", "(Ljava/lang/String;Ljava/lang/Object;)Ljava/lang/Object;");
            visitType_mid15 = clazz.GetMethod("visitType", "(Ljavax/lang/model/type/TypeMirror;Ljava/lang/Object;)Ljava/lang/Object;");
        }

        public AnnotationValueVisitorJNIImpl(JObject other) : base(other)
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
        /// The Java result is wrapped with no null check, so a null return still goes through the
        /// Object constructor instead of coming back as C# null.
        /// </summary>
        public Object visit(AnnotationValue arg0, Object arg1)
        {
            Object res = new Object(visit_mid0.CallObject(this, arg0, arg1));
            return res;
        }

        /// <summary>
        /// Uses the single-argument Java visit, so no extra parameter reaches the visitor from C#.
        /// </summary>
        public Object visit(AnnotationValue arg0)
        {
            Object res = new Object(visit_mid1.CallObject(this, arg0));
            return res;
        }

        /// <summary>
        /// Takes the same arguments as the two-argument visit but is bound to its own Java method
        /// by its own signature.
        /// </summary>
        public Object visitUnknown(AnnotationValue arg0, Object arg1)
        {
            Object res = new Object(visitUnknown_mid2.CallObject(this, arg0, arg1));
            return res;
        }

        /// <summary>
        /// Annotation values that are themselves annotations arrive as an AnnotationMirror.
        /// </summary>
        public Object visitAnnotation(AnnotationMirror arg0, Object arg1)
        {
            Object res = new Object(visitAnnotation_mid3.CallObject(this, arg0, arg1));
            return res;
        }

        /// <summary>
        /// Array values arrive as a java.util.List wrapper, and the method passes that list object
        /// through as it is.
        /// </summary>
        public Object visitArray(List arg0, Object arg1)
        {
            Object res = new Object(visitArray_mid4.CallObject(this, arg0, arg1));
            return res;
        }

        public Object visitBoolean(bool arg0, Object arg1)
        {
            Object res = new Object(visitBoolean_mid5.CallObject(this, arg0, arg1));
            return res;
        }

        public Object visitByte(byte arg0, Object arg1)
        {
            Object res = new Object(visitByte_mid6.CallObject(this, arg0, arg1));
            return res;
        }

        /// <summary>
        /// C# char and Java char are both 16-bit UTF-16 code units, so the character passes without
        /// widening or narrowing.
        /// </summary>
        public Object visitChar(char arg0, Object arg1)
        {
            Object res = new Object(visitChar_mid7.CallObject(this, arg0, arg1));
            return res;
        }

        public Object visitDouble(double arg0, Object arg1)
        {
            Object res = new Object(visitDouble_mid8.CallObject(this, arg0, arg1));
            return res;
        }

        /// <summary>
        /// Enum constant values arrive as the VariableElement of the constant, not as a Java enum
        /// object.
        /// </summary>
        public Object visitEnumConstant(VariableElement arg0, Object arg1)
        {
            Object res = new Object(visitEnumConstant_mid9.CallObject(this, arg0, arg1));
            return res;
        }

        public Object visitFloat(float arg0, Object arg1)
        {
            Object res = new Object(visitFloat_mid10.CallObject(this, arg0, arg1));
            return res;
        }

        public Object visitInt(int arg0, Object arg1)
        {
            Object res = new Object(visitInt_mid11.CallObject(this, arg0, arg1));
            return res;
        }

        /// <summary>
        /// C# long and Java long (J) are both 64-bit, so the value passes at full width; the same
        /// holds for int, short, float and double against their Java counterparts.
        /// </summary>
        public Object visitLong(long arg0, Object arg1)
        {
            Object res = new Object(visitLong_mid12.CallObject(this, arg0, arg1));
            return res;
        }

        public Object visitShort(short arg0, Object arg1)
        {
            Object res = new Object(visitShort_mid13.CallObject(this, arg0, arg1));
            return res;
        }

        /// <summary>
        /// The string must already be a Java String wrapper; no conversion from a C# string is made
        /// here.
        /// </summary>
        public Object visitString(String arg0, Object arg1)
        {
            Object res = new Object(visitString_mid14.CallObject(this, arg0, arg1));
            return res;
        }

        /// <summary>
        /// Class-literal values arrive as a TypeMirror.
        /// </summary>
        public Object visitType(TypeMirror arg0, Object arg1)
        {
            Object res = new Object(visitType_mid15.CallObject(this, arg0, arg1));
            return res;
        }
    }
}
