/*
 * Lets C# code call a Java javax.lang.model.util.Types object through JNI. The static constructor
 * resolves the interface and one handle per Java method. Each instance method passes its C#
 * arguments, in order, to the matching handle. It then returns either the Java boolean directly or
 * a new wrapper around the returned reference. Wrappers returned by the type-building calls, such
 * as ArrayTypeJNIImpl, DeclaredTypeJNIImpl and NullTypeJNIImpl, are themselves Java-backed
 * references, so they can be passed back in as arguments to the boolean checks like isSubtype or
 * isSameType.
 */
using System;
using Caffeine.Jni;

namespace javax.lang.model.util {
    public sealed class TypesJNIImpl : java.lang.Object, Types {
        /// <summary>
        /// Interface handle from which all nineteen method handles are taken.
        /// </summary>
        private static readonly JClass clazz;
        private static readonly JMethod contains_mid0;
        private static readonly JMethod isAssignable_mid1;
        private static readonly JMethod getArrayType_mid2;
        private static readonly JMethod getPrimitiveType_mid3;
        private static readonly JMethod erasure_mid4;
        private static readonly JMethod asElement_mid5;
        private static readonly JMethod getDeclaredType_mid6;
        private static readonly JMethod getDeclaredType_mid7;
        private static readonly JMethod asMemberOf_mid8;
        private static readonly JMethod boxedClass_mid9;
        private static readonly JMethod capture_mid10;
        private static readonly JMethod directSupertypes_mid11;
        private static readonly JMethod getNoType_mid12;
        private static readonly JMethod getNullType_mid13;
        private static readonly JMethod getWildcardType_mid14;
        private static readonly JMethod isSameType_mid15;
        private static readonly JMethod isSubsignature_mid16;
        private static readonly JMethod isSubtype_mid17;
        private static readonly JMethod unboxedType_mid18;

        /// <summary>
        /// Executed once before the type is first used. Both getDeclaredType handles share a name
        /// and differ only by descriptor: mid6 takes a DeclaredType, a TypeElement and a TypeMirror
        /// array, while mid7 drops the leading DeclaredType.
        /// </summary>
        static TypesJNIImpl() {
            clazz = JClass.ForName("javax/lang/model/util/Types");
            contains_mid0 = clazz.GetMethod("contains", "(Ljavax/lang/model/type/TypeMirror;Ljavax/lang/model/type/TypeMirror;)Z");
            isAssignable_mid1 = clazz.GetMethod("isAssignable", "(Ljavax/lang/model/type/TypeMirror;Ljavax/lang/model/type/TypeMirror;)Z");
            getArrayType_mid2 = clazz.GetMethod("getArrayType", "(Ljavax/lang/model/type/TypeMirror;)Ljavax/lang/model/type/ArrayType;");
            getPrimitiveType_mid3 = clazz.GetMethod("getPrimitiveType", "(Ljavax/lang/model/type/TypeKind;)Ljavax/lang/model/type/PrimitiveType;");
            erasure_mid4 = clazz.GetMethod("erasure", "(Ljavax/lang/model/type/TypeMirror;)Ljavax/lang/model/type/TypeMirror;");
            asElement_mid5 = clazz.GetMethod("asElement", "(Ljavax/lang/model/type/TypeMirror;)Ljavax/lang/model/element/Element;");
            getDeclaredType_mid6 = clazz.GetMethod("getDeclaredType", "(Ljavax/lang/model/type/DeclaredType;Ljavax/lang/model/element/TypeElement;[Ljavax/lang/model/type/TypeMirror;)Ljavax/lang/model/type/DeclaredType;");
            getDeclaredType_mid7 = clazz.GetMethod("getDeclaredType", "(Ljavax/lang/model/element/TypeElement;[Ljavax/lang/model/type/TypeMirror;)Ljavax/lang/model/type/DeclaredType;");
            asMemberOf_mid8 = clazz.GetMethod("asMemberOf", "(Ljavax/lang/model/type/DeclaredType;Ljavax/lang/model/element/Element;)Ljavax/lang/model/type/TypeMirror;");
            boxedClass_mid9 = clazz.GetMethod("boxedClass", "(Ljavax/lang/model/type/PrimitiveType;)Ljavax/lang/model/element/TypeElement;");
            capture_mid10 = clazz.GetMethod("capture", "(Ljavax/lang/model/type/TypeMirror;)Ljavax/lang/model/type/TypeMirror;");
            directSupertypes_mid11 = clazz.GetMethod("directSupertypes", "(Ljavax/lang/model/type/TypeMirror;)Ljava/util/List;");
            getNoType_mid12 = clazz.GetMethod("getNoType", "(Ljavax/lang/model/type/TypeKind;)Ljavax/lang/model/type/NoType;");
            getNullType_mid13 = clazz.GetMethod("getNullType", "()Ljavax/lang/model/type/NullType;");
            getWildcardType_mid14 = clazz.GetMethod("getWildcardType", "(Ljavax/lang/model/type/TypeMirror;Ljavax/lang/model/type/TypeMirror;)Ljavax/lang/model/type/WildcardType;");
            isSameType_mid15 = clazz.GetMethod("isSameType", "(Ljavax/lang/model/type/TypeMirror;Ljavax/lang/model/type/TypeMirror;)Z");
            isSubsignature_mid16 = clazz.GetMethod("isSubsignature", "(Ljavax/lang/model/type/ExecutableType;Ljavax/lang/model/type/ExecutableType;)Z");
            isSubtype_mid17 = clazz.GetMethod("isSubtype", "(Ljavax/lang/model/type/TypeMirror;Ljavax/lang/model/type/TypeMirror;)Z");
            unboxedType_mid18 = clazz.GetMethod("unboxedType", "(Ljavax/lang/model/type/TypeMirror;)Ljavax/lang/model/type/PrimitiveType;");
        }

        /// <summary>
        /// Wraps a Types reference obtained elsewhere; this class has no way to create one.
        /// </summary>
        public TypesJNIImpl(JObject other)
            : base(other) {}
        public static JClass JClass {
            get { return clazz; }
        }

        public bool contains(javax.lang.model.type.TypeMirror arg0, javax.lang.model.type.TypeMirror arg1)
        {
            // Argument order is kept as given. This matters because contains, like isAssignable
            // and isSubtype, is not symmetric in the Java API.
            bool __ret = contains_mid0.CallBoolean(this, arg0, arg1);
            return __ret;
        }

        public bool isAssignable(javax.lang.model.type.TypeMirror arg0, javax.lang.model.type.TypeMirror arg1)
        {
            bool __ret = isAssignable_mid1.CallBoolean(this, arg0, arg1);
            return __ret;
        }

        public javax.lang.model.type.ArrayType getArrayType(javax.lang.model.type.TypeMirror arg0)
        {
            // The element type is sent as a reference, and the resulting array type is wrapped in
            // ArrayTypeJNIImpl.
            javax.lang.model.type.ArrayType __ret = new javax.lang.model.type.ArrayTypeJNIImpl(getArrayType_mid2.CallObject(this, arg0));
            return __ret;
        }

        public javax.lang.model.type.PrimitiveType getPrimitiveType(javax.lang.model.type.TypeKind arg0)
        {
            // The TypeKind wrapper is passed straight through as the Java enum argument; the
            // descriptor fixes the result as a PrimitiveType.
            javax.lang.model.type.PrimitiveType __ret = new javax.lang.model.type.PrimitiveTypeJNIImpl(getPrimitiveType_mid3.CallObject(this, arg0));
            return __ret;
        }

        public javax.lang.model.type.TypeMirror erasure(javax.lang.model.type.TypeMirror arg0)
        {
            javax.lang.model.type.TypeMirror __ret = new javax.lang.model.type.TypeMirrorJNIImpl(erasure_mid4.CallObject(this, arg0));
            return __ret;
        }

        public javax.lang.model.element.Element asElement(javax.lang.model.type.TypeMirror arg0)
        {
            JObject __obj = asElement_mid5.CallObject(this, arg0);
            // When the Java call yields null, this returns C# null rather than an ElementJNIImpl
            // wrapper. For example, a primitive type mirror, which the Java API maps to no
            // element, gives null here.
            javax.lang.model.element.Element __ret = __obj == null ? null : new javax.lang.model.element.ElementJNIImpl(__obj);
            return __ret;
        }

        /// <summary>
        /// Overload backed by mid6: arg0 is the containing DeclaredType, arg1 the element, and arg2
        /// the type arguments, passed as one Java TypeMirror array.
        /// </summary>
        public javax.lang.model.type.DeclaredType getDeclaredType(javax.lang.model.type.DeclaredType arg0, javax.lang.model.element.TypeElement arg1, javax.lang.model.type.TypeMirror[] arg2)
        {
            javax.lang.model.type.DeclaredType __ret = new javax.lang.model.type.DeclaredTypeJNIImpl(getDeclaredType_mid6.CallObject(this, arg0, arg1, arg2));
            return __ret;
        }

        /// <summary>
        /// Overload backed by mid7. C# chooses between the two overloads by argument count, and the
        /// chosen handle's descriptor then fixes which Java overload runs; passing a TypeElement
        /// and an array of two TypeMirror values selects this one.
        /// </summary>
        public javax.lang.model.type.DeclaredType getDeclaredType(javax.lang.model.element.TypeElement arg0, javax.lang.model.type.TypeMirror[] arg1)
        {
            javax.lang.model.type.DeclaredType __ret = new javax.lang.model.type.DeclaredTypeJNIImpl(getDeclaredType_mid7.CallObject(this, arg0, arg1));
            return __ret;
        }

        public javax.lang.model.type.TypeMirror asMemberOf(javax.lang.model.type.DeclaredType arg0, javax.lang.model.element.Element arg1)
        {
            // The result is wrapped as the general TypeMirrorJNIImpl regardless of which kind of
            // type the Java call returns.
            javax.lang.model.type.TypeMirror __ret = new javax.lang.model.type.TypeMirrorJNIImpl(asMemberOf_mid8.CallObject(this, arg0, arg1));
            return __ret;
        }

        public javax.lang.model.element.TypeElement boxedClass(javax.lang.model.type.PrimitiveType arg0)
        {
            // The argument must already be a PrimitiveType wrapper to match the descriptor; the
            // Java TypeElement result is wrapped in TypeElementJNIImpl.
            javax.lang.model.element.TypeElement __ret = new javax.lang.model.element.TypeElementJNIImpl(boxedClass_mid9.CallObject(this, arg0));
            return __ret;
        }

        public javax.lang.model.type.TypeMirror capture(javax.lang.model.type.TypeMirror arg0)
        {
            javax.lang.model.type.TypeMirror __ret = new javax.lang.model.type.TypeMirrorJNIImpl(capture_mid10.CallObject(this, arg0));
            return __ret;
        }

        public java.util.List directSupertypes(javax.lang.model.type.TypeMirror arg0)
        {
            // The supertypes come back as one java.util.List wrapped whole in ListJNIImpl; its
            // elements are not converted here.
            java.util.List __ret = new java.util.ListJNIImpl(directSupertypes_mid11.CallObject(this, arg0));
            return __ret;
        }

        public javax.lang.model.type.NoType getNoType(javax.lang.model.type.TypeKind arg0)
        {
            // The TypeKind argument picks which no-type the Java side returns, and that reference
            // is wrapped in NoTypeJNIImpl.
            javax.lang.model.type.NoType __ret = new javax.lang.model.type.NoTypeJNIImpl(getNoType_mid12.CallObject(this, arg0));
            return __ret;
        }

        public javax.lang.model.type.NullType getNullType()
        {
            // The method takes no argument besides this. The returned reference goes to the
            // NullTypeJNIImpl constructor that adopts existing references.
            javax.lang.model.type.NullType __ret = new javax.lang.model.type.NullTypeJNIImpl(getNullType_mid13.CallObject(this));
            return __ret;
        }

        public javax.lang.model.type.WildcardType getWildcardType(javax.lang.model.type.TypeMirror arg0, javax.lang.model.type.TypeMirror arg1)
        {
            // arg0 and arg1 are forwarded in order as the extends bound and the super bound of the
            // Java method.
            javax.lang.model.type.WildcardType __ret = new javax.lang.model.type.WildcardTypeJNIImpl(getWildcardType_mid14.CallObject(this, arg0, arg1));
            return __ret;
        }

        public bool isSameType(javax.lang.model.type.TypeMirror arg0, javax.lang.model.type.TypeMirror arg1)
        {
            bool __ret = isSameType_mid15.CallBoolean(this, arg0, arg1);
            return __ret;
        }

        public bool isSubsignature(javax.lang.model.type.ExecutableType arg0, javax.lang.model.type.ExecutableType arg1)
        {
            // Both arguments are ExecutableType wrappers, such as ExecutableTypeJNIImpl, and they
            // are compared in the given order.
            bool __ret = isSubsignature_mid16.CallBoolean(this, arg0, arg1);
            return __ret;
        }

        public bool isSubtype(javax.lang.model.type.TypeMirror arg0, javax.lang.model.type.TypeMirror arg1)
        {
            bool __ret = isSubtype_mid17.CallBoolean(this, arg0, arg1);
            return __ret;
        }

        public javax.lang.model.type.PrimitiveType unboxedType(javax.lang.model.type.TypeMirror arg0)
        {
            // The result is wrapped in PrimitiveTypeJNIImpl, the same wrapper that
            // getPrimitiveType uses.
            javax.lang.model.type.PrimitiveType __ret = new javax.lang.model.type.PrimitiveTypeJNIImpl(unboxedType_mid18.CallObject(this, arg0));
            return __ret;
        }
    }
}
