/*
 * Wraps a Java object implementing the acl Group interface, which also acts as a Principal. The
 * static constructor resolves eight method IDs once from the Group interface. Each C# method calls
 * the matching Java method on the wrapped object, returning booleans and ints directly and
 * wrapping String and Enumeration results. Membership lives in the Java object, so addMember,
 * removeMember, isMember and members all act on the same Java state.
 */
using java.lang;
using java.util;
using java.security.acl;
using java.security;
namespace java.security.acl{
  public sealed class GroupJNIImpl : java.lang.Object, java.security.acl.Group, java.security.Principal {
    private static readonly Caffeine.Jni.JClass clazz;
    private static readonly Caffeine.Jni.JMethod members_mid0;
    private static readonly Caffeine.Jni.JMethod addMember_mid1;
    private static readonly Caffeine.Jni.JMethod isMember_mid2;
    private static readonly Caffeine.Jni.JMethod removeMember_mid3;
    private static readonly Caffeine.Jni.JMethod equals_mid4;
    private static readonly Caffeine.Jni.JMethod toString_mid5;
    private static readonly Caffeine.Jni.JMethod hashCode_mid6;
    private static readonly Caffeine.Jni.JMethod getName_mid7;
    static GroupJNIImpl(){
        clazz = Caffeine.Jni.JClass.ForName("java/security/acl/Group");
        members_mid0 = clazz.GetMethod("members","()Ljava/util/Enumeration;");
        // Each of the three membership methods takes a Principal and returns a Java boolean, which
        // is passed back unchanged as a C# bool.
        addMember_mid1 = clazz.GetMethod("addMember","(Ljava/security/Principal;)Z");
        isMember_mid2 = clazz.GetMethod("isMember","(Ljava/security/Principal;)Z");
        removeMember_mid3 = clazz.GetMethod("removeMember","(Ljava/security/Principal;)Z");
        equals_mid4 = clazz.GetMethod("equals","(Ljava/lang/Object;)Z");
        toString_mid5 = clazz.GetMethod("toString","()Ljava/lang/String;");
        hashCode_mid6 = clazz.GetMethod("hashCode","()I");
        getName_mid7 = clazz.GetMethod("getName","()Ljava/lang/String;");
    }
    public GroupJNIImpl(Caffeine.Jni.JObject other):base(other){
    }
    public static Caffeine.Jni.JClass JClass {get {return clazz;}}
    public java.util.Enumeration members() {
      // members returns a new EnumerationJNIImpl around the Java enumeration on each call.
      java.util.EnumerationJNIImpl __ret = new java.util.EnumerationJNIImpl(members_mid0.CallObject(this));
      return __ret;
    }
    public bool addMember(java.security.Principal arg0) {
      bool __ret = addMember_mid1.CallBoolean(this, arg0);
      return __ret;
    }
    public bool isMember(java.security.Principal arg0) {
      bool __ret = isMember_mid2.CallBoolean(this, arg0);
      return __ret;
    }
    public bool removeMember(java.security.Principal arg0) {
      bool __ret = removeMember_mid3.CallBoolean(this, arg0);
      return __ret;
    }
    /// <summary>
    /// equals, toString, hashCode and getName are answered by the Java object, using IDs from the
    /// Group interface lookup.
    /// </summary>
    public bool equals(java.lang.Object arg0) {
      bool __ret = equals_mid4.CallBoolean(this, arg0);
      return __ret;
    }
    public java.lang.String toString() {
      java.lang.String __ret = new java.lang.String(toString_mid5.CallObject(this));
      return __ret;
    }
    public int hashCode() {
      int __ret = hashCode_mid6.CallInt(this);
      return __ret;
    }
    public java.lang.String getName() {
      java.lang.String __ret = new java.lang.String(getName_mid7.CallObject(this));
      return __ret;
    }
  }
}
