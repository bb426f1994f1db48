/*
 * Exposes the Java Package class to C#: name, annotation, sealing, version-compatibility and
 * manifest-title queries on a package object, plus static lookups of one package by name or of all
 * packages. The static constructor resolves every method ID once by JNI signature. Each wrapper
 * method then calls its ID on this object, or on null for the two static Java methods, and turns
 * the result into a C# bool, an int or a newly made wrapper. No Java constructor is bound, so
 * Package instances come from getPackage, getPackages or from wrapping an existing reference.
 */
namespace java.lang {
    using global::System;
    
    
    public class Package : java.lang.Object, java.lang.reflect.AnnotatedElement {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        /// <summary>
        /// getPackage and getPackages are resolved with GetStaticMethod to match their static Java
        /// declarations. The two isSealed IDs share a name and differ only by signature.
        /// </summary>
        static Package() {
            clazz = Caffeine.Jni.JClass.ForName("java/lang/Package");
            getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
            getAnnotation_mid1 = clazz.GetMethod("getAnnotation", "(Ljava/lang/Class;)Ljava/lang/annotation/Annotation;");
            getAnnotations_mid2 = clazz.GetMethod("getAnnotations", "()[Ljava/lang/annotation/Annotation;");
            getDeclaredAnnotations_mid3 = clazz.GetMethod("getDeclaredAnnotations", "()[Ljava/lang/annotation/Annotation;");
            getPackage_mid4 = clazz.GetStaticMethod("getPackage", "(Ljava/lang/String;)Ljava/lang/Package;");
            isAnnotationPresent_mid5 = clazz.GetMethod("isAnnotationPresent", "(Ljava/lang/Class;)Z");
            getPackages_mid6 = clazz.GetStaticMethod("getPackages", "()[Ljava/lang/Package;");
            isSealed_mid7 = clazz.GetMethod("isSealed", "()Z");
            isSealed_mid8 = clazz.GetMethod("isSealed", "(Ljava/net/URL;)Z");
            isCompatibleWith_mid9 = clazz.GetMethod("isCompatibleWith", "(Ljava/lang/String;)Z");
            getImplementationTitle_mid10 = clazz.GetMethod("getImplementationTitle", "()Ljava/lang/String;");
            getImplementationVendor_mid11 = clazz.GetMethod("getImplementationVendor", "()Ljava/lang/String;");
            getImplementationVersion_mid12 = clazz.GetMethod("getImplementationVersion", "()Ljava/lang/String;");
            getSpecificationTitle_mid13 = clazz.GetMethod("getSpecificationTitle", "()Ljava/lang/String;");
            getSpecificationVendor_mid14 = clazz.GetMethod("getSpecificationVendor", "()Ljava/lang/String;");
            getSpecificationVersion_mid15 = clazz.GetMethod("getSpecificationVersion", "()Ljava/lang/String;");
            toString_mid16 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid17 = clazz.GetMethod("hashCode", "()I");
        }
        
        /// <summary>
        /// Gives derived wrappers a way to construct through their own Java constructor ID, since
        /// this class binds none.
        /// </summary>
        protected Package(Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        public Package(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public virtual java.lang.String getName() {
            // A fresh java.lang.String wrapper is made on every call around whatever reference the
            // Java method returns.
            java.lang.String __return_val = new java.lang.String(getName_mid0.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod getName_mid0;
        
        public virtual java.lang.annotation.Annotation getAnnotation(java.lang.Class arg0) {
            // Whatever annotation type arg0 names, the result is wrapped as the general
            // AnnotationJNIImpl, so only Annotation interface methods are reachable through it
            // without rewrapping.
            java.lang.annotation.AnnotationJNIImpl __return_val = new java.lang.annotation.AnnotationJNIImpl(getAnnotation_mid1.CallObject(this, new object[] {
                        arg0}));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod getAnnotation_mid1;
        
        public virtual java.lang.annotation.Annotation[] getAnnotations() {
            // The returned Java array is wrapped as a JObjectArray. The cast below succeeds only
            // if its Elements property yields an array whose run-time type is AnnotationJNIImpl[]
            // or derived; otherwise C# throws InvalidCastException.
            Caffeine.Jni.JObjectArray __return_array = new Caffeine.Jni.JObjectArray(getAnnotations_mid2.CallObject(this));
            return ((java.lang.annotation.AnnotationJNIImpl[])(__return_array.Elements));
        }
        
        private static readonly Caffeine.Jni.JMethod getAnnotations_mid2;
        
        public virtual java.lang.annotation.Annotation[] getDeclaredAnnotations() {
            // Same array handling as getAnnotations, but through the getDeclaredAnnotations method
            // ID, so the Java side decides which annotations count as declared.
            Caffeine.Jni.JObjectArray __return_array = new Caffeine.Jni.JObjectArray(getDeclaredAnnotations_mid3.CallObject(this));
            return ((java.lang.annotation.AnnotationJNIImpl[])(__return_array.Elements));
        }
        
        private static readonly Caffeine.Jni.JMethod getDeclaredAnnotations_mid3;
        
        public static java.lang.Package getPackage(java.lang.String arg0) {
            // A null target is passed because the Java method is static. The package name in arg0
            // is forwarded unchanged.
            java.lang.Package __return_val = new java.lang.Package(getPackage_mid4.CallObject(null, new object[] {
                        arg0}));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod getPackage_mid4;
        
        public virtual bool isAnnotationPresent(java.lang.Class arg0) {
            // The Java boolean result is returned as a C# bool directly, with no wrapper object.
            bool __return_val = isAnnotationPresent_mid5.CallBoolean(this, new object[] {
                        arg0});
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod isAnnotationPresent_mid5;
        
        public static java.lang.Package[] getPackages() {
            // Static call with a null target and no arguments. As with the annotation arrays, the
            // cast requires Elements to be a Package[] at run time.
            Caffeine.Jni.JObjectArray __return_array = new Caffeine.Jni.JObjectArray(getPackages_mid6.CallObject(null));
            return ((java.lang.Package[])(__return_array.Elements));
        }
        
        private static readonly Caffeine.Jni.JMethod getPackages_mid6;
        
        public virtual bool isSealed() {
            // Calls the "()Z" overload. The URL overload below has a separate method ID, so
            // changing one signature string does not affect the other.
            bool __return_val = isSealed_mid7.CallBoolean(this);
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod isSealed_mid7;
        
        public virtual bool isSealed(java.net.URL arg0) {
            bool __return_val = isSealed_mid8.CallBoolean(this, new object[] {
                        arg0});
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod isSealed_mid8;
        
        public virtual bool isCompatibleWith(java.lang.String arg0) {
            // The version string in arg0 is compared on the Java side; this wrapper only forwards
            // it and returns the boolean.
            bool __return_val = isCompatibleWith_mid9.CallBoolean(this, new object[] {
                        arg0});
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod isCompatibleWith_mid9;
        
        public virtual java.lang.String getImplementationTitle() {
            // The six implementation and specification getters share one pattern: call a
            // no-argument method returning a Java String and wrap the result in a new
            // java.lang.String.
            java.lang.String __return_val = new java.lang.String(getImplementationTitle_mid10.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod getImplementationTitle_mid10;
        
        public virtual java.lang.String getImplementationVendor() {
            java.lang.String __return_val = new java.lang.String(getImplementationVendor_mid11.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod getImplementationVendor_mid11;
        
        public virtual java.lang.String getImplementationVersion() {
            java.lang.String __return_val = new java.lang.String(getImplementationVersion_mid12.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod getImplementationVersion_mid12;
        
        public virtual java.lang.String getSpecificationTitle() {
            java.lang.String __return_val = new java.lang.String(getSpecificationTitle_mid13.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod getSpecificationTitle_mid13;
        
        public virtual java.lang.String getSpecificationVendor() {
            java.lang.String __return_val = new java.lang.String(getSpecificationVendor_mid14.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod getSpecificationVendor_mid14;
        
        public virtual java.lang.String getSpecificationVersion() {
            java.lang.String __return_val = new java.lang.String(getSpecificationVersion_mid15.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod getSpecificationVersion_mid15;
        
        public override java.lang.String toString() {
            // Overrides the base java.lang.Object toString so that calls through a base reference
            // use the method ID resolved on Package.
            java.lang.String __return_val = new java.lang.String(toString_mid16.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod toString_mid16;
        
        public override int hashCode() {
            // The Java int result is returned directly as a C# int.
            int __return_val = hashCode_mid17.CallInt(this);
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod hashCode_mid17;
    }
}
