/*
 * Wraps a Java object that implements javax.lang.model.element.QualifiedNameable so C# code can
 * call its methods through JNI, including the qualified-name lookup. The static constructor
 * resolves the interface class and then one method id per Java method. That order matters, because
 * every id is looked up on that class. Each instance method calls its id on the wrapped reference
 * and wraps object results in the C# wrapper for the declared type. getAnnotation and
 * getEnclosingElement test the returned reference for null first and give null instead of a
 * wrapper.
 */
using Caffeine.Jni;

namespace javax.lang.model.element
{
    public sealed class QualifiedNameableJNIImpl: java.lang.Object, QualifiedNameable, Element
    {
        /// <summary>
        /// The interface class shared by all instances; the static constructor assigns it first so
        /// the method lookups that follow have a class to search.
        /// </summary>
        private static readonly JClass clazz;

        private static readonly JMethod getQualifiedName_mid0;

        private static readonly JMethod equals_mid1;

        private static readonly JMethod hashCode_mid2;

        private static readonly JMethod getModifiers_mid3;

        private static readonly JMethod getAnnotation_mid4;

        private static readonly JMethod getSimpleName_mid5;

        private static readonly JMethod asType_mid6;

        private static readonly JMethod accept_mid7;

        private static readonly JMethod getKind_mid8;

        private static readonly JMethod getAnnotationMirrors_mid9;

        private static readonly JMethod getEnclosedElements_mid10;

        private static readonly JMethod getEnclosingElement_mid11;

        static QualifiedNameableJNIImpl()
        {
            // Slash-separated internal name, as JNI class lookup requires.
            clazz = JClass.ForName("javax/lang/model/element/QualifiedNameable");
            // "()Ljavax/lang/model/element/Name;" means no arguments and a Name result, which is
            // why the qualified and simple names both use CallObject and are wrapped in
            // NameJNIImpl.
            getQualifiedName_mid0 = clazz.GetMethod("getQualifiedName", "()Ljavax/lang/model/element/Name;");
            equals_mid1 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
            getModifiers_mid3 = clazz.GetMethod("getModifiers", "()Ljava/util/Set;");
            getAnnotation_mid4 = clazz.GetMethod("getAnnotation", "(Ljava/lang/Class;)Ljava/lang/annotation/Annotation;");
            getSimpleName_mid5 = clazz.GetMethod("getSimpleName", "()Ljavax/lang/model/element/Name;");
            asType_mid6 = clazz.GetMethod("asType", "()Ljavax/lang/model/type/TypeMirror;");
            accept_mid7 = clazz.GetMethod("accept", "(Ljavax/lang/model/element/ElementVisitor;Ljava/lang/Object;)Ljava/lang/Object;");
            getKind_mid8 = clazz.GetMethod("getKind", "()Ljavax/lang/model/element/ElementKind;");
            getAnnotationMirrors_mid9 = clazz.GetMethod("getAnnotationMirrors", "()Ljava/util/List;");
            getEnclosedElements_mid10 = clazz.GetMethod("getEnclosedElements", "()Ljava/util/List;");
            getEnclosingElement_mid11 = clazz.GetMethod("getEnclosingElement", "()Ljavax/lang/model/element/Element;");
        }
        /// <summary>
        /// Takes an existing Java reference and hands it to the base class; no Java object is
        /// created here.
        /// </summary>
        public QualifiedNameableJNIImpl(JObject other): base(other)
        {
        }

        /// <summary>
        /// Returns the class resolved once in the static constructor, the same object for every
        /// caller.
        /// </summary>
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        //@Override
        public new Name getQualifiedName()
        {
            // The qualified name is wrapped as NameJNIImpl but exposed under the Name interface
            // type.
            NameJNIImpl cs_retVar = new NameJNIImpl(getQualifiedName_mid0.CallObject(this));
            return cs_retVar;
        }

        //@Override
        public new bool equals(java.lang.Object arg0)
        {
            // Delegates to the Java equals, so two wrappers compare equal when their Java objects
            // do; the .NET Equals method is a separate member and is not affected.
            bool cs_retVar = equals_mid1.CallBoolean(this, arg0);
            return cs_retVar;
        }

        //@Override
        public new int hashCode()
        {
            // Hash codes likewise come from the Java object, so they stay consistent with the Java
            // equals above.
            int cs_retVar = hashCode_mid2.CallInt(this);
            return cs_retVar;
        }

        //@Override
        public new java.util.Set getModifiers()
        {
            // The modifier set stays a Java collection, reached only through the SetJNIImpl
            // wrapper.
            java.util.SetJNIImpl cs_retVar = new java.util.SetJNIImpl(getModifiers_mid3.CallObject(this));
            return cs_retVar;
        }

        //@Override
        public new java.lang.annotation.Annotation getAnnotation(java.lang.Class arg0)
        {
            // The Java class argument selects the annotation; the result is typed only as
            // Annotation and callers must narrow it themselves; an absent annotation gives null.
            JObject cs_ref = getAnnotation_mid4.CallObject(this, arg0);
            java.lang.annotation.AnnotationJNIImpl cs_retVar = cs_ref == null ? null : new java.lang.annotation.AnnotationJNIImpl(cs_ref);
            return cs_retVar;
        }

        //@Override
        public new Name getSimpleName()
        {
            NameJNIImpl cs_retVar = new NameJNIImpl(getSimpleName_mid5.CallObject(this));
            return cs_retVar;
        }

        //@Override
        public new javax.lang.model.type.TypeMirror asType()
        {
            javax.lang.model.type.TypeMirrorJNIImpl cs_retVar = new javax.lang.model.type.TypeMirrorJNIImpl(asType_mid6.CallObject(this));
            return cs_retVar;
        }

        //@Override
        public new java.lang.Object accept(ElementVisitor arg0, java.lang.Object arg1)
        {
            // Both arguments are passed through to the Java accept call, and the result is wrapped
            // as a plain java.lang.Object whatever type the visitor returned.
            java.lang.Object cs_retVar = new java.lang.Object(accept_mid7.CallObject(this, arg0, arg1));
            return cs_retVar;
        }

        //@Override
        public new ElementKind getKind()
        {
            // The kind is built straight from the returned reference with the ElementKind
            // constructor, not through a JNIImpl wrapper.
            ElementKind cs_retVar = new ElementKind(getKind_mid8.CallObject(this));
            return cs_retVar;
        }

        //@Override
        public new java.util.List getAnnotationMirrors()
        {
            java.util.ListJNIImpl cs_retVar = new java.util.ListJNIImpl(getAnnotationMirrors_mid9.CallObject(this));
            return cs_retVar;
        }

        //@Override
        public new java.util.List getEnclosedElements()
        {
            // The enclosed elements arrive as a single Java list reference wrapped in ListJNIImpl;
            // the elements themselves are not wrapped here.
            java.util.ListJNIImpl cs_retVar = new java.util.ListJNIImpl(getEnclosedElements_mid10.CallObject(this));
            return cs_retVar;
        }

        //@Override
        public new Element getEnclosingElement()
        {
            // Top-level elements may yield a null Java reference, which comes back as null.
            JObject cs_ref = getEnclosingElement_mid11.CallObject(this);
            ElementJNIImpl cs_retVar = cs_ref == null ? null : new ElementJNIImpl(cs_ref);
            return cs_retVar;
        }
    }
}
