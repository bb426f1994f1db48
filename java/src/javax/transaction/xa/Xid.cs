using System;
using Caffeine.Jni;
using java.lang;

namespace javax.transaction.xa {
  /// <summary>
  /// Java interface javax.transaction.xa.Xid; XidJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Xid {
    byte[] getBranchQualifier();
    int getFormatId();
    byte[] getGlobalTransactionId();
  }
}
