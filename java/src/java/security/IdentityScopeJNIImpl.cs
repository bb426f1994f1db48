/*
 * Implements the abstract IdentityScope members by forwarding each one to the Java object held by
 * the wrapper, using method IDs looked up once from java/security/IdentityScope. Returned
 * identities and enumerations come back wrapped in IdentityJNIImpl and EnumerationJNIImpl. The
 * file also sets an assembly-wide attribute declaring the assembly not CLS-compliant.
 */
using java.lang;
using java.util;
using java.security;
[assembly: System.CLSCompliant(false)]
namespace java.security{
  public sealed class IdentityScopeJNIImpl : java.security.IdentityScope {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JMethod size_mid0;
    private static readonly Caffeine.Jni.JMethod getIdentity_mid1;
    private static readonly Caffeine.Jni.JMethod getIdentity_mid3;
    private static readonly Caffeine.Jni.JMethod addIdentity_mid4;
    private static readonly Caffeine.Jni.JMethod identities_mid6;
    private static readonly Caffeine.Jni.JMethod removeIdentity_mid7;
    static IdentityScopeJNIImpl(){
        clazz = Caffeine.Jni.JClass.ForName("java/security/IdentityScope");
        size_mid0 = clazz.GetMethod("size","()I");
        // Java has two getIdentity methods, told apart only by descriptor: one takes a PublicKey
        // and the other a String.
        getIdentity_mid1 = clazz.GetMethod("getIdentity","(Ljava/security/PublicKey;)Ljava/security/Identity;");
        getIdentity_mid3 = clazz.GetMethod("getIdentity","(Ljava/lang/String;)Ljava/security/Identity;");
        addIdentity_mid4 = clazz.GetMethod("addIdentity","(Ljava/security/Identity;)V");
        identities_mid6 = clazz.GetMethod("identities","()Ljava/util/Enumeration;");
        removeIdentity_mid7 = clazz.GetMethod("removeIdentity","(Ljava/security/Identity;)V");
    }
    public IdentityScopeJNIImpl(Caffeine.Jni.JObject other):base(other){
    }
    override public int size() {
      int __ret = size_mid0.CallInt(this);
      return __ret;
    }
    override public java.security.Identity getIdentity(java.security.PublicKey arg0) {
      java.security.IdentityJNIImpl __ret = new java.security.IdentityJNIImpl(getIdentity_mid1.CallObject(this, arg0));
      return __ret;
    }
    /// <summary>
    /// C# overload resolution chooses the Java overload: a String argument reaches the ID resolved
    /// with the String descriptor, and a PublicKey argument reaches the other.
    /// </summary>
    override public java.security.Identity getIdentity(java.lang.String arg0) {
      java.security.IdentityJNIImpl __ret = new java.security.IdentityJNIImpl(getIdentity_mid3.CallObject(this, arg0));
      return __ret;
    }
    override public void addIdentity(java.security.Identity arg0) {
      // addIdentity and removeIdentity return nothing; any change happens inside the Java scope,
      // which size and identities then read.
      addIdentity_mid4.CallVoid(this, arg0);
    }
    override public java.util.Enumeration identities() {
      java.util.EnumerationJNIImpl __ret = new java.util.EnumerationJNIImpl(identities_mid6.CallObject(this));
      return __ret;
    }
    override public void removeIdentity(java.security.Identity arg0) {
      removeIdentity_mid7.CallVoid(this, arg0);
    }
  }
}
