/*
 * Exposes java.lang.Class to C# by forwarding each call through JNI to the Java class object that
 * an instance wraps. The static constructor looks up java/lang/Class once and resolves a method
 * handle for each wrapped Java method by name and JNI type descriptor, storing them in the
 * readonly _mid fields. C# runs that constructor before the type is first used, so the handles are
 * ready before any method reads them. Each method packs its Java arguments into an object array in
 * the Java parameter order and invokes its handle with this as the receiver, or with null for the
 * two static forName overloads. Reference results are wrapped in a C# proxy, and array results are
 * unwrapped through JObjectArray.Elements and cast to a typed proxy array.
 */
using System;
using System.Runtime.CompilerServices;
using Caffeine.Jni;

namespace java.lang
{
    public sealed class Class : Object, java.io.Serializable, java.lang.reflect.GenericDeclaration, java.lang.reflect.Type, java.lang.reflect.AnnotatedElement
    {
        /// <summary>
        /// Handle for java/lang/Class, resolved once in the static constructor and shared by every
        /// instance; the JClass property returns it.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// One method handle per wrapped Java method, each read by exactly one wrapper below. The
        /// numeric suffix keeps names unique, which matters for the two forName entries: they share
        /// a Java name and differ only in their descriptor.
        /// </summary>
        private static readonly JMethod forName_mid0, forName_mid1, isAssignableFrom_mid2, isInstance_mid3, 
getModifiers_mid4, isInterface_mid5, isArray_mid6, isPrimitive_mid7, getSuperclass_mid8, getComponentType_mid9, 
getName_mid10, asSubclass_mid11, cast_mid12, desiredAssertionStatus_mid13, getAnnotation_mid14, 
getAnnotations_mid15, getCanonicalName_mid16, getClassLoader_mid17, getClasses_mid18, getConstructor_mid19, 
getConstructors_mid20, getDeclaredAnnotations_mid21, getDeclaredClasses_mid22, getDeclaredConstructor_mid23, 
getDeclaredConstructors_mid24, getDeclaredField_mid25, getDeclaredFields_mid26, getDeclaredMethod_mid27, 
getDeclaredMethods_mid28, getDeclaringClass_mid29, getEnclosingClass_mid30, getEnclosingConstructor_mid31, 
getEnclosingMethod_mid32, getEnumConstants_mid33, getField_mid34, getFields_mid35, getGenericInterfaces_mid36, 
getGenericSuperclass_mid37, getInterfaces_mid38, getMethod_mid39, getMethods_mid40, getPackage_mid41, 
getProtectionDomain_mid42, getResource_mid43, getResourceAsStream_mid44, getSigners_mid45, getSimpleName_mid46, 
getTypeParameters_mid47, isAnnotation_mid48, isAnnotationPresent_mid49, isAnonymousClass_mid50, isEnum_mid51, 
isLocalClass_mid52, isMemberClass_mid53, isSynthetic_mid54, newInstance_mid55, toString_mid56;

        /// <summary>
        /// Resolves each handle from a Java method name plus a JNI descriptor, and the descriptor
        /// is what picks the overload. For example, "(Ljava/lang/String;)Ljava/lang/Class;" selects
        /// the forName that takes one String and returns Class. The three-argument form inserts Z
        /// (boolean) and a ClassLoader after the String.
        /// </summary>
        static Class()
        {
            // The class handle has to exist first, because every method lookup below is made on
            // it.
            clazz = JClass.ForName("java/lang/Class");
            // Resolved as a static method, which is why forName passes null as the receiver when
            // calling it.
            forName_mid0 = clazz.GetStaticMethod("forName", "(Ljava/lang/String;ZLjava/lang/ClassLoader;)Ljava/lang/Class;");
            forName_mid1 = clazz.GetStaticMethod("forName", "(Ljava/lang/String;)Ljava/lang/Class;");
            isAssignableFrom_mid2 = clazz.GetMethod("isAssignableFrom", "(Ljava/lang/Class;)Z");
            isInstance_mid3 = clazz.GetMethod("isInstance", "(Ljava/lang/Object;)Z");
            // "()I" means no arguments and a Java int result, which getModifiers reads with
            // CallInt.
            getModifiers_mid4 = clazz.GetMethod("getModifiers", "()I");
            // Each "()Z" descriptor returns a Java boolean, and the matching wrapper reads it with
            // CallBoolean.
            isInterface_mid5 = clazz.GetMethod("isInterface", "()Z");
            isArray_mid6 = clazz.GetMethod("isArray", "()Z");
            isPrimitive_mid7 = clazz.GetMethod("isPrimitive", "()Z");
            getSuperclass_mid8 = clazz.GetMethod("getSuperclass", "()Ljava/lang/Class;");
            getComponentType_mid9 = clazz.GetMethod("getComponentType", "()Ljava/lang/Class;");
            getName_mid10 = clazz.GetMethod("getName", "()Ljava/lang/String;");
            asSubclass_mid11 = clazz.GetMethod("asSubclass", "(Ljava/lang/Class;)Ljava/lang/Class;");
            cast_mid12 = clazz.GetMethod("cast", "(Ljava/lang/Object;)Ljava/lang/Object;");
            desiredAssertionStatus_mid13 = clazz.GetMethod("desiredAssertionStatus", "()Z");
            getAnnotation_mid14 = clazz.GetMethod("getAnnotation", "(Ljava/lang/Class;)Ljava/lang/annotation/Annotation;");
            getAnnotations_mid15 = clazz.GetMethod("getAnnotations", "()[Ljava/lang/annotation/Annotation;");
            getCanonicalName_mid16 = clazz.GetMethod("getCanonicalName", "()Ljava/lang/String;");
            getClassLoader_mid17 = clazz.GetMethod("getClassLoader", "()Ljava/lang/ClassLoader;");
            getClasses_mid18 = clazz.GetMethod("getClasses", "()[Ljava/lang/Class;");
            // "[Ljava/lang/Class;" is a Class array. getConstructor is a varargs method in Java,
            // so at the JNI level it takes a single array argument.
            getConstructor_mid19 = clazz.GetMethod("getConstructor", "([Ljava/lang/Class;)Ljava/lang/reflect/Constructor;");
            getConstructors_mid20 = clazz.GetMethod("getConstructors", "()[Ljava/lang/reflect/Constructor;");
            getDeclaredAnnotations_mid21 = clazz.GetMethod("getDeclaredAnnotations", "()[Ljava/lang/annotation/Annotation;");
            getDeclaredClasses_mid22 = clazz.GetMethod("getDeclaredClasses", "()[Ljava/lang/Class;");
            getDeclaredConstructor_mid23 = clazz.GetMethod("getDeclaredConstructor", "([Ljava/lang/Class;)Ljava/lang/reflect/Constructor;");
            getDeclaredConstructors_mid24 = clazz.GetMethod("getDeclaredConstructors", "()[Ljava/lang/reflect/Constructor;");
            getDeclaredField_mid25 = clazz.GetMethod("getDeclaredField", "(Ljava/lang/String;)Ljava/lang/reflect/Field;");
            getDeclaredFields_mid26 = clazz.GetMethod("getDeclaredFields", "()[Ljava/lang/reflect/Field;");
            // A name followed by a Class array, which is the JNI form of the varargs parameter
            // list.
            getDeclaredMethod_mid27 = clazz.GetMethod("getDeclaredMethod", "(Ljava/lang/String;[Ljava/lang/Class;)Ljava/lang/reflect/Method;");
            getDeclaredMethods_mid28 = clazz.GetMethod("getDeclaredMethods", "()[Ljava/lang/reflect/Method;");
            getDeclaringClass_mid29 = clazz.GetMethod("getDeclaringClass", "()Ljava/lang/Class;");
            getEnclosingClass_mid30 = clazz.GetMethod("getEnclosingClass", "()Ljava/lang/Class;");
            getEnclosingConstructor_mid31 = clazz.GetMethod("getEnclosingConstructor", "()Ljava/lang/reflect/Constructor;");
            getEnclosingMethod_mid32 = clazz.GetMethod("getEnclosingMethod", "()Ljava/lang/reflect/Method;");
            // The descriptor returns Object[], which getEnumConstants exposes as an array of
            // Object proxies.
            getEnumConstants_mid33 = clazz.GetMethod("getEnumConstants", "()[Ljava/lang/Object;");
            getField_mid34 = clazz.GetMethod("getField", "(Ljava/lang/String;)Ljava/lang/reflect/Field;");
            getFields_mid35 = clazz.GetMethod("getFields", "()[Ljava/lang/reflect/Field;");
            getGenericInterfaces_mid36 = clazz.GetMethod("getGenericInterfaces", "()[Ljava/lang/reflect/Type;");
            getGenericSuperclass_mid37 = clazz.GetMethod("getGenericSuperclass", "()Ljava/lang/reflect/Type;");
            getInterfaces_mid38 = clazz.GetMethod("getInterfaces", "()[Ljava/lang/Class;");
            getMethod_mid39 = clazz.GetMethod("getMethod", "(Ljava/lang/String;[Ljava/lang/Class;)Ljava/lang/reflect/Method;");
            getMethods_mid40 = clazz.GetMethod("getMethods", "()[Ljava/lang/reflect/Method;");
            getPackage_mid41 = clazz.GetMethod("getPackage", "()Ljava/lang/Package;");
            getProtectionDomain_mid42 = clazz.GetMethod("getProtectionDomain", "()Ljava/security/ProtectionDomain;");
            getResource_mid43 = clazz.GetMethod("getResource", "(Ljava/lang/String;)Ljava/net/URL;");
            getResourceAsStream_mid44 = clazz.GetMethod("getResourceAsStream", "(Ljava/lang/String;)Ljava/io/InputStream;");
            getSigners_mid45 = clazz.GetMethod("getSigners", "()[Ljava/lang/Object;");
            getSimpleName_mid46 = clazz.GetMethod("getSimpleName", "()Ljava/lang/String;");
            getTypeParameters_mid47 = clazz.GetMethod("getTypeParameters", "()[Ljava/lang/reflect/TypeVariable;");
            isAnnotation_mid48 = clazz.GetMethod("isAnnotation", "()Z");
            isAnnotationPresent_mid49 = clazz.GetMethod("isAnnotationPresent", "(Ljava/lang/Class;)Z");
            isAnonymousClass_mid50 = clazz.GetMethod("isAnonymousClass", "()Z");
            isEnum_mid51 = clazz.GetMethod("isEnum", "()Z");
            isLocalClass_mid52 = clazz.GetMethod("isLocalClass", "()Z");
            isMemberClass_mid53 = clazz.GetMethod("isMemberClass", "()Z");
            isSynthetic_mid54 = clazz.GetMethod("isSynthetic", "()Z");
            newInstance_mid55 = clazz.GetMethod("newInstance", "()Ljava/lang/Object;");
            // Resolved on java/lang/Class itself, so the toString override below calls Class's own
            // Java implementation.
            toString_mid56 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }

        /// <summary>
        /// Passes a constructor handle and its arguments on to the base Object constructor.
        /// </summary>
        protected Class(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        
        /// <summary>
        /// Wraps an existing JNI object. Every method here that returns a Class builds its result
        /// through this constructor.
        /// </summary>
        public Class(JObject other) : base(other) 
        {
        }

        /// <summary>
        /// Exposes the resolved java/lang/Class handle so other code can reach it without needing
        /// an instance.
        /// </summary>
        public static JClass JClass { get { return clazz; } }
        
        /// <summary>
        /// Calls the static Java forName with a class name, an initialize flag and a class loader.
        /// The arguments go into jniArgs in descriptor order: String, then boolean, then
        /// ClassLoader. The returned reference is wrapped in a new Class.
        /// </summary>
        public static Class forName(String arg0, bool arg1, ClassLoader arg2)
        {
            JMethod mid = forName_mid0;
            Class resultObject;
        	{
        		object[] jniArgs = new object[3];
        		jniArgs[0] = arg0;
        		jniArgs[1] = arg1;
        		jniArgs[2] = arg2;
        		// The receiver is null because forName_mid0 was resolved with GetStaticMethod, not
        		// GetMethod.
        		resultObject =  new Class(mid.CallObject(null, jniArgs));
        	}
        
            return resultObject;
        }
        
        /// <summary>
        /// One-argument overload. It uses the same null receiver and the same wrapping as the
        /// three-argument form.
        /// </summary>
        public static Class forName(String arg0)
        {
            JMethod mid = forName_mid1;
            Class resultObject;
        	{
        		object[] jniArgs = new object[1];
        		jniArgs[0] = arg0;
        		resultObject =  new Class(mid.CallObject(null, jniArgs));
        	}
        
            return resultObject;
        }
        
        /// <summary>
        /// The JVM decides whether arg0's type can be assigned to this type, and only the boolean
        /// result crosses back through CallBoolean.
        /// </summary>
        public bool isAssignableFrom(Class arg0)
        {
            JMethod mid = isAssignableFrom_mid2;
            // The receiver is passed separately as the call's first argument, so jniArgs holds
            // only the Java parameters.
            Class jThis = this;
            bool resultBoolean;
        	{
        		object[] jniArgs = new object[1];
        		jniArgs[0] = arg0;
        		resultBoolean = mid.CallBoolean(jThis, jniArgs);
        	}
        
            return resultBoolean;
        }
        
        /// <summary>
        /// Java isInstance runs on this class, with arg0 as the object being tested.
        /// </summary>
        public bool isInstance(Object arg0)
        {
            JMethod mid = isInstance_mid3;
            Class jThis = this;
            bool resultBoolean;
        	{
        		object[] jniArgs = new object[1];
        		jniArgs[0] = arg0;
        		resultBoolean = mid.CallBoolean(jThis, jniArgs);
        	}
        
            return resultBoolean;
        }
        
        /// <summary>
        /// There are no Java arguments, so the handle is called with the receiver alone. The result
        /// is Java's modifier bit mask: for a public final class it is 0x11, which is PUBLIC 0x1
        /// plus FINAL 0x10.
        /// </summary>
        public Int32 getModifiers()
        {
            Int32 resultInt32 = getModifiers_mid4.CallInt(this);
        
            return resultInt32;
        }
        
        public bool isInterface()
        {
            bool resultBoolean = isInterface_mid5.CallBoolean(this);
        
            return resultBoolean;
        }
        
        public bool isArray()
        {
            bool resultBoolean = isArray_mid6.CallBoolean(this);
        
            return resultBoolean;
        }
        
        public bool isPrimitive()
        {
            bool resultBoolean = isPrimitive_mid7.CallBoolean(this);
        
            return resultBoolean;
        }
        
        /// <summary>
        /// Same no-argument pattern as getModifiers, except that the reference result is wrapped in
        /// a new Class instead of being read as a primitive.
        /// </summary>
        public Class getSuperclass()
        {
            Class resultObject =  new Class(getSuperclass_mid8.CallObject(this));
        
            return resultObject;
        }
        
        /// <summary>
        /// For an array type Java returns the element type. The result is wrapped the same way as
        /// in getSuperclass.
        /// </summary>
        public Class getComponentType()
        {
            Class resultObject =  new Class(getComponentType_mid9.CallObject(this));
        
            return resultObject;
        }
        
        /// <summary>
        /// The returned Java string is wrapped in the java.lang.String proxy rather than converted
        /// to a System.String.
        /// </summary>
        public String getName()
        {
            String resultObject =  new String(getName_mid10.CallObject(this));
        
            return resultObject;
        }
        
        /// <summary>
        /// The Java side checks arg0 against this class, and the wrapper builds a fresh Class
        /// around whatever reference comes back.
        /// </summary>
        public Class asSubclass(Class arg0)
        {
            JMethod mid = asSubclass_mid11;
            Class jThis = this;
            Class resultObject;
        	{
        		object[] jniArgs = new object[1];
        		jniArgs[0] = arg0;
        		resultObject =  new Class(mid.CallObject(jThis, jniArgs));
        	}
        
            return resultObject;
        }
        
        /// <summary>
        /// The Java cast result is wrapped as a plain Object proxy, whatever this class's type is.
        /// </summary>
        public Object cast(Object arg0)
        {
            JMethod mid = cast_mid12;
            Class jThis = this;
            Object resultObject;
        	{
        		object[] jniArgs = new object[1];
        		jniArgs[0] = arg0;
        		resultObject =  new Object(mid.CallObject(jThis, jniArgs));
        	}
        
            return resultObject;
        }
        
        /// <summary>
        /// A no-argument boolean call, read with CallBoolean like the other "()Z" methods.
        /// </summary>
        public bool desiredAssertionStatus()
        {
            bool resultBoolean = desiredAssertionStatus_mid13.CallBoolean(this);
        
            return resultBoolean;
        }
        
        /// <summary>
        /// arg0 names the annotation type to look up. The result is wrapped in AnnotationJNIImpl,
        /// the concrete proxy this class uses wherever it returns an Annotation.
        /// </summary>
        public java.lang.annotation.Annotation getAnnotation(Class arg0)
        {
            JMethod mid = getAnnotation_mid14;
            Class jThis = this;
            java.lang.annotation.Annotation resultObject;
        	{
        		object[] jniArgs = new object[1];
        		jniArgs[0] = arg0;
        		resultObject =  new java.lang.annotation.AnnotationJNIImpl(mid.CallObject(jThis, jniArgs));
        	}
        
            return resultObject;
        }

        /* java/lang/annotation/Annotation */
        public java.lang.annotation.Annotation[] getAnnotations()
        {
            // The Java array reference is wrapped in a JObjectArray, and its Elements are cast
            // through object to AnnotationJNIImpl[]. At run time that cast succeeds only if
            // Elements really is an array of that element type. The array is then returned as
            // Annotation[] through array covariance.
            JMethod mid = getAnnotations_mid15;
            JObjectArray jBaseReturn = new JObjectArray(mid.CallObject(this));
        	java.lang.annotation.Annotation[] ot = (java.lang.annotation.AnnotationJNIImpl[])(object)jBaseReturn.Elements;
            return ot;
        }
        
        public String getCanonicalName()
        {
            // Same wrapping as getName, into the String proxy.
            String resultObject =  new String(getCanonicalName_mid16.CallObject(this));
        
            return resultObject;
        }
        
        /// <summary>
        /// ClassLoaderJNIImpl is the concrete proxy this method builds for the ClassLoader return
        /// type.
        /// </summary>
        public ClassLoader getClassLoader()
        {
            JMethod mid = getClassLoader_mid17;
            ClassLoader resultObject =  new ClassLoaderJNIImpl(mid.CallObject(this));
        
            return resultObject;
        }

        /* java/lang/Class */
        public Class[] getClasses()
        {
            // Same array unwrapping as getAnnotations, with Class as the element type.
            JObjectArray jBaseReturn = new JObjectArray(getClasses_mid18.CallObject(this));
        	Class[] ot = (Class[])(object)jBaseReturn.Elements;
            return ot;
        }
        
        public java.lang.reflect.Constructor getConstructor(Class[] arg0)
        {
            JMethod mid = getConstructor_mid19;
            // The Class[] is placed in a single argument slot as one Java array, as in
            // getMethod.
            java.lang.reflect.Constructor resultObject =  new java.lang.reflect.Constructor(mid.CallObject(this, new object[] { arg0 }));
        
            return resultObject;
        }

        /* java/lang/reflect/Constructor */
        public java.lang.reflect.Constructor[] getConstructors()
        {
            // Elements is cast to Constructor[]. The same rule applies: the array's runtime
            // element type must match for the cast to succeed.
            JObjectArray jBaseReturn = new JObjectArray(getConstructors_mid20.CallObject(this));
        	java.lang.reflect.Constructor[] ot = (java.lang.reflect.Constructor[])(object)jBaseReturn.Elements;
            return ot;
        }

        /* java/lang/annotation/Annotation */
        public java.lang.annotation.Annotation[] getDeclaredAnnotations()
        {
            // The declared-only counterpart of getAnnotations, unwrapped in the same way through
            // AnnotationJNIImpl[].
            JObjectArray jBaseReturn = new JObjectArray(getDeclaredAnnotations_mid21.CallObject(this));
        	java.lang.annotation.Annotation[] ot = (java.lang.annotation.AnnotationJNIImpl[])(object)jBaseReturn.Elements;
            return ot;
        }

        /* java/lang/Class */
        public Class[] getDeclaredClasses()
        {
            // Unwrapped like getClasses, cast to Class[].
            JObjectArray jBaseReturn = new JObjectArray(getDeclaredClasses_mid22.CallObject(this));
        	Class[] ot = (Class[])(object)jBaseReturn.Elements;
            return ot;
        }
        
        public java.lang.reflect.Constructor getDeclaredConstructor(Class[] arg0)
        {
            JMethod mid = getDeclaredConstructor_mid23;
            // Same argument passing as getConstructor: the array is passed as one argument.
            java.lang.reflect.Constructor resultObject =  new java.lang.reflect.Constructor(mid.CallObject(this, new object[] { arg0 }));
        
            return resultObject;
        }

        /* java/lang/reflect/Constructor */
        public java.lang.reflect.Constructor[] getDeclaredConstructors()
        {
            // Unwrapped like getConstructors.
            JObjectArray jBaseReturn = new JObjectArray(getDeclaredConstructors_mid24.CallObject(this));
        	java.lang.reflect.Constructor[] ot = (java.lang.reflect.Constructor[])(object)jBaseReturn.Elements;
            return ot;
        }
        
        /// <summary>
        /// Looks up a field by name. arg0 is the java.lang.String proxy and is placed in the single
        /// argument slot.
        /// </summary>
        public java.lang.reflect.Field getDeclaredField(String arg0)
        {
            JMethod mid = getDeclaredField_mid25;
            Class jThis = this;
            java.lang.reflect.Field resultObject;
        	{
        		object[] jniArgs = new object[1];
        		jniArgs[0] = arg0;
        		resultObject =  new java.lang.reflect.Field(mid.CallObject(jThis, jniArgs));
        	}
        
            return resultObject;
        }

        /* java/lang/reflect/Field */
        public java.lang.reflect.Field[] getDeclaredFields()
        {
            // Elements is cast to Field[], with the same matching-array rule as the other array
            // results.
            JObjectArray jBaseReturn = new JObjectArray(getDeclaredFields_mid26.CallObject(this));
        	java.lang.reflect.Field[] ot = (java.lang.reflect.Field[])(object)jBaseReturn.Elements;
            return ot;
        }
        
        /// <summary>
        /// The name and the parameter-type array go in descriptor order: the String first, then the
        /// whole Class array as one slot.
        /// </summary>
        public java.lang.reflect.Method getDeclaredMethod(String arg0, Class[] arg1)
        {
            JMethod mid = getDeclaredMethod_mid27;
            Class jThis = this;
            java.lang.reflect.Method resultObject;
        	{
        		object[] jniArgs = new object[2];
        		jniArgs[0] = arg0;
        		jniArgs[1] = arg1;
        		resultObject =  new java.lang.reflect.Method(mid.CallObject(jThis, jniArgs));
        	}
        
            return resultObject;
        }

        /* java/lang/reflect/Method */
        public java.lang.reflect.Method[] getDeclaredMethods()
        {
            // Elements is cast to Method[].
            JObjectArray jBaseReturn = new JObjectArray(getDeclaredMethods_mid28.CallObject(this));
        	java.lang.reflect.Method[] ot = (java.lang.reflect.Method[])(object)jBaseReturn.Elements;
            return ot;
        }
        
        public Class getDeclaringClass()
        {
            // A no-argument call, with the reference wrapped in a new Class.
            Class resultObject =  new Class(getDeclaringClass_mid29.CallObject(this));
        
            return resultObject;
        }
        
        public Class getEnclosingClass()
        {
            // Same shape as getDeclaringClass, but through the getEnclosingClass handle.
            Class resultObject =  new Class(getEnclosingClass_mid30.CallObject(this));
        
            return resultObject;
        }
        
        public java.lang.reflect.Constructor getEnclosingConstructor()
        {
            // A no-argument call, with the reference wrapped in a Constructor proxy.
            java.lang.reflect.Constructor resultObject =  new java.lang.reflect.Constructor(getEnclosingConstructor_mid31.CallObject(this));
        
            return resultObject;
        }
        
        public java.lang.reflect.Method getEnclosingMethod()
        {
            // A no-argument call, with the reference wrapped in a Method proxy.
            java.lang.reflect.Method resultObject =  new java.lang.reflect.Method(getEnclosingMethod_mid32.CallObject(this));
        
            return resultObject;
        }
        
        public Object[] getEnumConstants()
        {
            // Unwrapped like the other array results and cast to Object[].
            JObjectArray jBaseReturn = new JObjectArray(getEnumConstants_mid33.CallObject(this));
        	Object[] ot = (Object[])(object)jBaseReturn.Elements;
            return ot;
        }
        
        /// <summary>
        /// Same single-argument layout as getDeclaredField, but through the getField handle.
        /// </summary>
        public java.lang.reflect.Field getField(String arg0)
        {
            JMethod mid = getField_mid34;
            Class jThis = this;
            java.lang.reflect.Field resultObject;
        	{
        		object[] jniArgs = new object[1];
        		jniArgs[0] = arg0;
        		resultObject =  new java.lang.reflect.Field(mid.CallObject(jThis, jniArgs));
        	}
        
            return resultObject;
        }

        /* java/lang/reflect/Field */
        public java.lang.reflect.Field[] getFields()
        {
            // Elements is cast to Field[], as in getDeclaredFields.
            JObjectArray jBaseReturn = new JObjectArray(getFields_mid35.CallObject(this));
        	java.lang.reflect.Field[] ot = (java.lang.reflect.Field[])(object)jBaseReturn.Elements;
            return ot;
        }

        /* java/lang/reflect/Type */
        public java.lang.reflect.Type[] getGenericInterfaces()
        {
            // Elements is cast to TypeJNIImpl[], the concrete proxy used for Type, and then
            // returned as Type[].
            JObjectArray jBaseReturn = new JObjectArray(getGenericInterfaces_mid36.CallObject(this));
        	java.lang.reflect.Type[] ot = (java.lang.reflect.TypeJNIImpl[])(object)jBaseReturn.Elements;
            return ot;
        }
        
        public java.lang.reflect.Type getGenericSuperclass()
        {
            JMethod mid = getGenericSuperclass_mid37;
            // Wraps the result in TypeJNIImpl, the same proxy getGenericInterfaces uses for its
            // elements.
            java.lang.reflect.Type resultObject =  new java.lang.reflect.TypeJNIImpl(mid.CallObject(this));
        
            return resultObject;
        }

        /* java/lang/Class */
        public Class[] getInterfaces()
        {
            // Elements is cast to Class[], as in getClasses.
            JObjectArray jBaseReturn = new JObjectArray(getInterfaces_mid38.CallObject(this));
        	Class[] ot = (Class[])(object)jBaseReturn.Elements;
            return ot;
        }
        
        /// <summary>
        /// Same two-argument layout as getDeclaredMethod: the name first, then the Class array as
        /// one slot.
        /// </summary>
        public java.lang.reflect.Method getMethod(String arg0, Class[] arg1)
        {
            JMethod mid = getMethod_mid39;
            Class jThis = this;
            java.lang.reflect.Method resultObject;
        	{
        		object[] jniArgs = new object[2];
        		jniArgs[0] = arg0;
        		jniArgs[1] = arg1;
        		resultObject =  new java.lang.reflect.Method(mid.CallObject(jThis, jniArgs));
        	}
        
            return resultObject;
        }

        /* java/lang/reflect/Method */
        public java.lang.reflect.Method[] getMethods()
        {
            // Elements is cast to Method[], as in getDeclaredMethods.
            JObjectArray jBaseReturn = new JObjectArray(getMethods_mid40.CallObject(this));
        	java.lang.reflect.Method[] ot = (java.lang.reflect.Method[])(object)jBaseReturn.Elements;
            return ot;
        }
        
        public Package getPackage()
        {
            // A no-argument call, with the reference wrapped in a Package proxy.
            Package resultObject =  new Package(getPackage_mid41.CallObject(this));
        
            return resultObject;
        }
        
        public java.security.ProtectionDomain getProtectionDomain()
        {
            // A no-argument call, with the reference wrapped in a ProtectionDomain proxy.
            java.security.ProtectionDomain resultObject =  new java.security.ProtectionDomain(getProtectionDomain_mid42.CallObject(this));
        
            return resultObject;
        }
        
        /// <summary>
        /// The resource name goes in the single argument slot, and the result is wrapped in a
        /// java.net.URL proxy.
        /// </summary>
        public java.net.URL getResource(String arg0)
        {
            JMethod mid = getResource_mid43;
            Class jThis = this;
            java.net.URL resultObject;
        	{
        		object[] jniArgs = new object[1];
        		jniArgs[0] = arg0;
        		resultObject =  new java.net.URL(mid.CallObject(jThis, jniArgs));
        	}
        
            return resultObject;
        }
        
        /// <summary>
        /// InputStreamJNIImpl is the concrete proxy this method builds for the InputStream return
        /// type.
        /// </summary>
        public java.io.InputStream getResourceAsStream(String arg0)
        {
            JMethod mid = getResourceAsStream_mid44;
            Class jThis = this;
            java.io.InputStream resultObject;
        	{
        		object[] jniArgs = new object[1];
        		jniArgs[0] = arg0;
        		resultObject =  new java.io.InputStreamJNIImpl(mid.CallObject(jThis, jniArgs));
        	}
        
            return resultObject;
        }
        
        public Object[] getSigners()
        {
            // The signers come back as Object[] through the same array unwrapping.
            JObjectArray jBaseReturn = new JObjectArray(getSigners_mid45.CallObject(this));
        	Object[] ot = (Object[])(object)jBaseReturn.Elements;
            return ot;
        }
        
        public String getSimpleName()
        {
            // Wraps the result in the String proxy, like getName and getCanonicalName.
            String resultObject =  new String(getSimpleName_mid46.CallObject(this));
        
            return resultObject;
        }

        /* java/lang/reflect/TypeVariable */
        public java.lang.reflect.TypeVariable[] getTypeParameters()
        {
            // Elements is cast to TypeVariableJNIImpl[] and then returned as TypeVariable[].
            JObjectArray jBaseReturn = new JObjectArray(getTypeParameters_mid47.CallObject(this));
        	java.lang.reflect.TypeVariable[] ot = (java.lang.reflect.TypeVariableJNIImpl[])(object)jBaseReturn.Elements;
            return ot;
        }
        
        public bool isAnnotation()
        {
            bool resultBoolean = isAnnotation_mid48.CallBoolean(this);
        
            return resultBoolean;
        }
        
        /// <summary>
        /// arg0 is the annotation type. The check runs in Java, and only the boolean comes back.
        /// </summary>
        public bool isAnnotationPresent(Class arg0)
        {
            JMethod mid = isAnnotationPresent_mid49;
            Class jThis = this;
            bool resultBoolean;
        	{
        		object[] jniArgs = new object[1];
        		jniArgs[0] = arg0;
        		resultBoolean = mid.CallBoolean(jThis, jniArgs);
        	}
        
            return resultBoolean;
        }
        
        public bool isAnonymousClass()
        {
            bool resultBoolean = isAnonymousClass_mid50.CallBoolean(this);
        
            return resultBoolean;
        }
        
        public bool isEnum()
        {
            bool resultBoolean = isEnum_mid51.CallBoolean(this);
        
            return resultBoolean;
        }
        
        public bool isLocalClass()
        {
            bool resultBoolean = isLocalClass_mid52.CallBoolean(this);
        
            return resultBoolean;
        }
        
        public bool isMemberClass()
        {
            bool resultBoolean = isMemberClass_mid53.CallBoolean(this);
        
            return resultBoolean;
        }
        
        public bool isSynthetic()
        {
            bool resultBoolean = isSynthetic_mid54.CallBoolean(this);
        
            return resultBoolean;
        }
        
        /// <summary>
        /// Calls Java newInstance with no constructor arguments and wraps the new object as a plain
        /// Object proxy.
        /// </summary>
        public Object newInstance()
        {
            Object resultObject =  new Object(newInstance_mid55.CallObject(this));
        
            return resultObject;
        }
        
        /// <summary>
        /// Overrides the base toString so the call goes through the handle resolved on
        /// java/lang/Class, and the text is returned as a String proxy.
        /// </summary>
        public override String toString()
        {
            String resultObject =  new String(toString_mid56.CallObject(this));
        
            return resultObject;
        }
    }
}
