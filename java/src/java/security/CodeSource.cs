/*
 * Wraps the Java class java/security/CodeSource. The static constructor resolves two constructors
 * and seven methods once. Array results are wrapped in a JObjectArray and their Elements are cast
 * to a C# array type. Equality, hashing and text form come from Java. The file also holds
 * BasicPermissionJNIImpl, a concrete wrapper for Java BasicPermission references.
 */
using Caffeine;
using Caffeine.Jni;
using System;

namespace java.security
{    
    public class CodeSource : java.lang.Object, java.io.Serializable
    {
        private static readonly JClass clazz;
                
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod getCertificates_mid0;
        private static readonly JMethod getLocation_mid1;
        private static readonly JMethod implies_mid2;
        private static readonly JMethod getCodeSigners_mid3;
        private static readonly JMethod equals_mid4;
        private static readonly JMethod toString_mid5;
        private static readonly JMethod hashCode_mid6;
        
        static CodeSource()
        {   
            clazz = JClass.ForName("java/security/CodeSource");
            
            // The two constructors differ only in their second parameter, a Certificate array or a
            // CodeSigner array, so each needs its own constructor id.
            ctor0 = clazz.GetConstructor("(Ljava/net/URL;[Ljava/security/cert/Certificate;)V");
            ctor1 = clazz.GetConstructor("(Ljava/net/URL;[Ljava/security/CodeSigner;)V");
            getCertificates_mid0 = clazz.GetMethod("getCertificates", "()[Ljava/security/cert/Certificate;");
            getLocation_mid1 = clazz.GetMethod("getLocation", "()Ljava/net/URL;");
            implies_mid2 = clazz.GetMethod("implies", "(Ljava/security/CodeSource;)Z");
            getCodeSigners_mid3 = clazz.GetMethod("getCodeSigners", "()[Ljava/security/CodeSigner;");
            equals_mid4 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid5 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid6 = clazz.GetMethod("hashCode", "()I");
        }

        /// <summary>
        /// C# overload resolution picks this constructor or the next one by the static type of the
        /// array. Passing a bare null as the second argument matches both, and the call is
        /// ambiguous at compile time.
        /// </summary>
        public CodeSource(java.net.URL arg0, global::java.security.cert.Certificate[] arg1) : base (ctor0, new object[] { arg0, arg1 })
        {   
        }
        public CodeSource(java.net.URL arg0, CodeSigner[] arg1) : base (ctor1, new object[] { arg0, arg1 })
        {   
        }
        protected CodeSource(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        
        public CodeSource(JObject other) : base(other)
        {            
        }
        
        public static JClass JClass {
            get {
                 return clazz;
            }
        }
        
        
        /// <summary>
        /// Wraps the returned Java array and casts its Elements to CertificateJNIImpl[], which
        /// array covariance lets it return as Certificate[]. The cast holds only if Elements is
        /// that array type.
        /// </summary>
        public global::java.security.cert.Certificate[] getCertificates(){
            JObject returnValue = getCertificates_mid0.CallObject(this, new object[] {
                });
            JObjectArray wrappedretval = new JObjectArray(returnValue);
            return (global::java.security.cert.CertificateJNIImpl[]) wrappedretval.Elements;
        }
        
        public java.net.URL getLocation(){
            global::java.net.URL __ret = new java.net.URL(getLocation_mid1.CallObject(this, new object[] {}));
            return __ret;
        }
        
        /// <summary>
        /// Declared virtual, unlike the other instance methods here, so a subclass can override
        /// implies. By default Java decides whether the other source is covered.
        /// </summary>
        public virtual bool implies(CodeSource arg0){
            bool __ret = implies_mid2.CallBoolean(this, new object[] {
                arg0});
            return __ret;
        }
        
        /// <summary>
        /// Wraps the returned Java array in a JObjectArray and casts its Elements to CodeSigner[].
        /// The cast holds only if Elements is that array type.
        /// </summary>
        public CodeSigner[] getCodeSigners(){
            JObject returnValue = getCodeSigners_mid3.CallObject(this, new object[] {
                });
            JObjectArray wrappedretval = new JObjectArray(returnValue);
            return (CodeSigner[]) wrappedretval.Elements;
        }
        
        /// <summary>
        /// Equality is decided by Java's CodeSource.equals, so distinct wrappers of equal Java
        /// objects compare as equal.
        /// </summary>
        public override bool equals(java.lang.Object arg0){
            bool __ret = equals_mid4.CallBoolean(this, new object[] {
                arg0});
            return __ret;
        }
        
        public override java.lang.String toString(){
            global::java.lang.String __ret = new global::java.lang.String(toString_mid5.CallObject(this, new object[] {}));
            return __ret;
        }
        
        /// <summary>
        /// Returns the Java hash code, which keeps it consistent with the Java-side equals above.
        /// </summary>
        public override int hashCode(){
            int __ret = hashCode_mid6.CallInt(this, new object[] {});
            return __ret;
        }
    }
    
    /// <summary>
    /// Concrete sealed subclass that can hold an existing Java BasicPermission reference. It adds
    /// no methods of its own.
    /// </summary>
    public sealed class BasicPermissionJNIImpl : BasicPermission
    {
        private static readonly JClass clazz;
        static BasicPermissionJNIImpl()
        {   
            clazz = JClass.ForName("java/security/BasicPermission");
        }
        
        public BasicPermissionJNIImpl(JObject other) : base(other)
        {            
        }
     }
}
