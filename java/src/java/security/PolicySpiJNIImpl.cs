/*
 * Gives the abstract PolicySpi wrapper a concrete, sealed form that adopts an existing Java
 * reference.
 */
using System.Security;
using Caffeine.Jni;
namespace java.security {
  public sealed class PolicySpiJNIImpl : PolicySpi {
    private static readonly JClass clazz = JClass.ForName("java/security/PolicySpi");
    public PolicySpiJNIImpl(JObject other) : base(other) {
    }
  }
}
