/*
 * Wraps a Java object that implements javax.lang.model.element.Parameterizable so C# code can call
 * its methods through JNI. The static constructor resolves the Java interface and one method id
 * per Java method, once, before the type is first used. Each instance method calls the matching id
 * on the wrapped reference and, for object results, wraps the returned reference in the C# wrapper
 * for the declared type. Every instance shares those ids; the only state an instance holds is the
 * Java reference given to its constructor.
 */
using Caffeine.Jni;

namespace javax.lang.model.element
{
    public sealed class ParameterizableJNIImpl: java.lang.Object, Parameterizable, Element
    {
        /// <summary>
        /// The resolved interface class, shared by every instance; all method ids below are looked
        /// up on it, so it must be assigned before them.
        /// </summary>
        private static readonly JClass clazz;

        private static readonly JMethod getTypeParameters_mid0;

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

        static ParameterizableJNIImpl()
        {
            // The name uses slashes, the internal class-name form that JNI lookups take, not the
            // dotted Java form.
            clazz = JClass.ForName("javax/lang/model/element/Parameterizable");
            // Descriptors use JNI signature syntax: "()Ljava/util/List;" means no arguments and a
            // java.util.List result, and a lookup only matches a Java method with exactly that
            // signature.
            getTypeParameters_mid0 = clazz.GetMethod("getTypeParameters", "()Ljava/util/List;");
            // "(Ljava/lang/Object;)Z" is one Object argument returning boolean, which is why
            // equals uses CallBoolean; the "()I" of hashCode returns int and pairs with CallInt.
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
        /// Builds the wrapper around a Java reference that already exists; nothing in this class
        /// creates the Java object.
        /// </summary>
        public ParameterizableJNIImpl(JObject other): base(other)
        {
        }

        /// <summary>
        /// Exposes the same class object the static constructor resolved, so callers need no second
        /// lookup.
        /// </summary>
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        //@Override
        public new java.util.List getTypeParameters()
        {
            // The Java list comes back as a raw reference and is exposed only through the
            // ListJNIImpl wrapper.
            java.util.ListJNIImpl cs_retVar = new java.util.ListJNIImpl(getTypeParameters_mid0.CallObject(this));
            return cs_retVar;
        }

        //@Override
        public new bool equals(java.lang.Object arg0)
        {
            // Equality is decided by the Java object's own equals on the Java side, not by
            // comparing the C# wrappers.
            bool cs_retVar = equals_mid1.CallBoolean(this, arg0);
            return cs_retVar;
        }

        //@Override
        public new int hashCode()
        {
            int cs_retVar = hashCode_mid2.CallInt(this);
            return cs_retVar;
        }

        //@Override
        public new java.util.Set getModifiers()
        {
            java.util.SetJNIImpl cs_retVar = new java.util.SetJNIImpl(getModifiers_mid3.CallObject(this));
            return cs_retVar;
        }

        //@Override
        public new java.lang.annotation.Annotation getAnnotation(java.lang.Class arg0)
        {
            // The returned annotation is wrapped under the base Annotation type; a null Java
            // result gives null.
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
            // The visitor result is wrapped only as a plain java.lang.Object whatever its Java
            // type, so a caller that needs a narrower type has to wrap the reference again.
            java.lang.Object cs_retVar = new java.lang.Object(accept_mid7.CallObject(this, arg0, arg1));
            return cs_retVar;
        }

        //@Override
        public new ElementKind getKind()
        {
            // ElementKind is built directly from the returned reference rather than through a
            // separate JNIImpl wrapper.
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
            java.util.ListJNIImpl cs_retVar = new java.util.ListJNIImpl(getEnclosedElements_mid10.CallObject(this));
            return cs_retVar;
        }

        //@Override
        public new Element getEnclosingElement()
        {
            // The enclosing element is returned as the general Element wrapper, whatever more
            // specific Java kind it has.
            ElementJNIImpl cs_retVar = new ElementJNIImpl(getEnclosingElement_mid11.CallObject(this));
            return cs_retVar;
        }
    }
}
