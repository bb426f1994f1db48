/*
 * Declares a resource manager's side of two-phase commit, keyed by the transaction branch Xid.
 * Work on a branch is bracketed by start and end, followed by prepare and commit, or by rollback.
 */
namespace javax.transaction.xa {
  using System;
  using System.Diagnostics.CodeAnalysis;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface javax.transaction.xa.XAResource; XAResourceJNIImpl wraps objects that implement it.
  /// </summary>
  public interface XAResource {
    void start(javax.transaction.xa.Xid arg0, int arg1);
    int prepare(javax.transaction.xa.Xid arg0);
    void end(javax.transaction.xa.Xid arg0, int arg1);
    /// <summary>
    /// The bool selects one-phase commit, which skips prepare.
    /// </summary>
    void commit(javax.transaction.xa.Xid arg0, bool arg1);
    void rollback(javax.transaction.xa.Xid arg0);
    /// <summary>
    /// The argument is a flag set, and the method returns the Xids of prepared branches.
    /// </summary>
    javax.transaction.xa.Xid[] recover(int arg0);
    void forget(javax.transaction.xa.Xid arg0);
    int getTransactionTimeout();
    bool isSameRM(javax.transaction.xa.XAResource arg0);
    bool setTransactionTimeout(int arg0);
  }
}
