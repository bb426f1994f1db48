namespace javax.transaction.xa {

    using System;
    using System.Diagnostics.CodeAnalysis;
    using Caffeine.Jni;

    /// <summary>C# wrapper for the Java class javax.transaction.xa.XAResource.</summary>
    /// <remarks>
    /// <para>Java documentation for `javax.transaction.xa.XAResource`.</para>
    ///</remarks>
    [SuppressMessage("Microsoft.Design", "CA1069:EnumsValuesShouldBeDistinct", Justification = "Generated proxy code.")]
    [SuppressMessage("Performance", "CA1812:AvoidUninstantiatedInternalClasses")]
    public sealed class XAResourceJNIImpl : global::java.lang.Object, javax.transaction.xa.XAResource {

        // Class=javax/transaction/xa/XAResource
        private static readonly JClass clazz;

        // Field descriptor #33 I
        public static readonly int TMENDRSCAN;

        // Field descriptor #33 I
        public static readonly int TMFAIL;

        // Field descriptor #33 I
        public static readonly int TMJOIN;

        // Field descriptor #33 I
        public static readonly int TMNOFLAGS;

        // Field descriptor #33 I
        public static readonly int TMONEPHASE;

        // Field descriptor #33 I
        /// <summary>Used to resume thread of control. The caller is resuming the TM_SUSPENDed transaction branch.  The RM should resume executing work on behalf of the transaction branch.</summary>
        public static readonly int TMRESUME;

        // Field descriptor #33 I
        public static readonly int TMSTARTRSCAN;

        // Field descriptor #33 I
        /// <summary>The caller has ended an association on behalf of the transaction branch.</summary>
        public static readonly int TMSUCCESS;

        // Field descriptor #33 I
        /// <summary>The caller has ended an association with a transaction branch on a temporary basis.</summary>
        public static readonly int TMSUSPEND;

        // Field descriptor #33 I
        /// <summary>XA_RDONLY serves as the return value of prepare when the resource was not updated.</summary>
        public static readonly int XA_RDONLY;

        // Field descriptor #33 I
        public static readonly int XA_OK;

        // Method descriptor (Ljavax/transaction/xa/Xid;I)V
        private static readonly JMethod start_mid0;

        // Method descriptor (Ljavax/transaction/xa/Xid;)I
        private static readonly JMethod prepare_mid1;

        // Method descriptor (Ljavax/transaction/xa/Xid;I)V
        private static readonly JMethod end_mid2;

        // Method descriptor (Ljavax/transaction/xa/Xid;Z)V
        private static readonly JMethod commit_mid3;

        // Method descriptor (Ljavax/transaction/xa/Xid;)V
        private static readonly JMethod rollback_mid4;

        // Method descriptor (I)[Ljavax/transaction/xa/Xid;
        private static readonly JMethod recover_mid5;

        // Method descriptor (Ljavax/transaction/xa/Xid;)V
        private static readonly JMethod forget_mid6;

        // Method descriptor ()I
        private static readonly JMethod getTransactionTimeout_mid7;

        // Method descriptor (Ljavax/transaction/xa/XAResource;)Z
        private static readonly JMethod isSameRM_mid8;

        // Method descriptor (I)Z
        private static readonly JMethod setTransactionTimeout_mid9;

        /// <summary>
        /// Constants are assigned before the class lookup. If the Java class cannot be found,
        /// reading TMNOFLAGS or XA_OK still fails, because any exception thrown here makes the
        /// whole type unusable through a TypeInitializationException.
        /// </summary>
        static XAResourceJNIImpl() {
            
			// mspubget intconst: 8388608 
			TMENDRSCAN = 8388608;
			// mspubget intconst: 536870912 
			TMFAIL = 536870912;
			// mspubget intconst: 2097152 
			TMJOIN = 2097152;
			// mspubget intconst: 0 
			TMNOFLAGS = 0;
			// mspubget intconst: 1073741824 
			TMONEPHASE = 1073741824;
			// mspubget intconst: 134217728 
			TMRESUME = 134217728;
			// mspubget intconst: 16777216 
			TMSTARTRSCAN = 16777216;
			// mspubget intconst: 67108864 
			TMSUCCESS = 67108864;
			// mspubget intconst: 33554432 
			TMSUSPEND = 33554432;
			// mspubget intconst: 3 
			XA_RDONLY = 3;
			// mspubget intconst: 0 
			XA_OK = 0;
			// Every GetMethod call below depends on this handle, so it has to be resolved first.
			// The name uses slash-separated JNI form, not dotted Java form.
			clazz = JClass.ForName("javax/transaction/xa/XAResource");
			// Each descriptor must match the Java signature exactly, return type included. A
			// mismatch fails the lookup during type initialization, not at call time. start and
			// end share the same (Xid, int) shape and differ only by name.
			start_mid0 = clazz.GetMethod("start", "(Ljavax/transaction/xa/Xid;I)V"); 
			prepare_mid1 = clazz.GetMethod("prepare", "(Ljavax/transaction/xa/Xid;)I"); 
			end_mid2 = clazz.GetMethod("end", "(Ljavax/transaction/xa/Xid;I)V"); 
			// The Z in this descriptor is a Java boolean, so the C# bool parameter maps straight
			// onto it. It is the one-phase choice that TMONEPHASE names as a flag.
			commit_mid3 = clazz.GetMethod("commit", "(Ljavax/transaction/xa/Xid;Z)V"); 
			rollback_mid4 = clazz.GetMethod("rollback", "(Ljavax/transaction/xa/Xid;)V"); 
			// recover returns an array, hence the leading [ in the result type. Its int argument
			// takes the scan flags, for example TMSTARTRSCAN 16777216 (0x01000000) or TMENDRSCAN
			// 8388608 (0x00800000). Each flag is a single bit, so they can be OR-ed together.
			recover_mid5 = clazz.GetMethod("recover", "(I)[Ljavax/transaction/xa/Xid;"); 
			forget_mid6 = clazz.GetMethod("forget", "(Ljavax/transaction/xa/Xid;)V"); 
			getTransactionTimeout_mid7 = clazz.GetMethod("getTransactionTimeout", "()I"); 
			isSameRM_mid8 = clazz.GetMethod("isSameRM", "(Ljavax/transaction/xa/XAResource;)Z"); 
			setTransactionTimeout_mid9 = clazz.GetMethod("setTransactionTimeout", "(I)Z"); 
        }

        /// <summary>Wraps a JNI object reference in a new object wrapper class.</summary>
        /// <param name="other">Raw JNI object reference.</param>
        public XAResourceJNIImpl(JObject other) : base(other) {
		}

		/// <summary>
		/// Exposes the resolved Java class, so callers can do instance checks or further lookups
		/// without calling ForName again.
		/// </summary>
		public static JClass JClass {

			get {
				return XAResourceJNIImpl.clazz;
			}
		}

		/// <summary>Java documentation for `javax.transaction.xa.XAResource.start(Xid, int)`.</summary>
		// Method descriptor #390 (Ljavax/transaction/xa/Xid;I)V
		public void start(javax.transaction.xa.Xid arg0, int arg1) {
			// Arguments go through unconverted. arg1 should be one of the TM* flags above, for
			// example TMJOIN 2097152 or TMRESUME 134217728, and Java decides whether a combination
			// is valid.
			XAResourceJNIImpl.start_mid0.CallVoid(this, arg0, arg1);
		}

		/// <summary>Java documentation for `javax.transaction.xa.XAResource.prepare(Xid)`.</summary>
		// Method descriptor #392 (Ljavax/transaction/xa/Xid;)I
		public int prepare(javax.transaction.xa.Xid arg0) {
			int result;
			// The returned int is a prepare vote. XA_RDONLY is 3 and XA_OK is 0, so a zero result
			// does not mean the branch was read-only.
			result = XAResourceJNIImpl.prepare_mid1.CallInt(this, arg0);
			return result;
		}

		/// <summary>Java documentation for `javax.transaction.xa.XAResource.end(Xid, int)`.</summary>
		// Method descriptor #390 (Ljavax/transaction/xa/Xid;I)V
		public void end(javax.transaction.xa.Xid arg0, int arg1) {
			// The same flag parameter as start, but the meaningful values here are TMSUCCESS,
			// TMSUSPEND and TMFAIL (67108864, 33554432 and 536870912).
			XAResourceJNIImpl.end_mid2.CallVoid(this, arg0, arg1);
		}

		/// <summary>Java documentation for `javax.transaction.xa.XAResource.commit(Xid, boolean)`.</summary>
		// Method descriptor #395 (Ljavax/transaction/xa/Xid;Z)V
		public void commit(javax.transaction.xa.Xid arg0, bool arg1) {
			XAResourceJNIImpl.commit_mid3.CallVoid(this, arg0, arg1);
		}

		/// <summary>Java documentation for `javax.transaction.xa.XAResource.rollback(Xid)`.</summary>
		// Method descriptor #399 (Ljavax/transaction/xa/Xid;)V
		public void rollback(javax.transaction.xa.Xid arg0) {
			XAResourceJNIImpl.rollback_mid4.CallVoid(this, arg0);
		}

		/// <summary>Java documentation for `javax.transaction.xa.XAResource.recover(int)`.</summary>
		// Method descriptor #404 (I)[Ljavax/transaction/xa/Xid;
		public javax.transaction.xa.Xid[] recover(int arg0) {
			JObject tmp0;
			JObjectArray tmp1;
			// The raw Java array reference is wrapped first, so that its elements can be read out
			// as one managed array.
			tmp0 = XAResourceJNIImpl.recover_mid5.CallObject(this, arg0);
			tmp1 = new JObjectArray(tmp0);
			// The cast targets the concrete XidJNIImpl array type. The elements produced by
			// JObjectArray must therefore be of that runtime type for the cast to succeed.
			return (javax.transaction.xa.XidJNIImpl[]) tmp1.Elements;
		}

		/// <summary>Java documentation for `javax.transaction.xa.XAResource.forget(Xid)`.</summary>
		// Method descriptor #399 (Ljavax/transaction/xa/Xid;)V
		public void forget(javax.transaction.xa.Xid arg0) {
			XAResourceJNIImpl.forget_mid6.CallVoid(this, arg0);
		}

		/// <summary>Java documentation for `javax.transaction.xa.XAResource.getTransactionTimeout()`.</summary>
		// Method descriptor ()I
		public int getTransactionTimeout() {
			int result;
			result = XAResourceJNIImpl.getTransactionTimeout_mid7.CallInt(this);
			return result;
		}

		/// <summary>Java documentation for `javax.transaction.xa.XAResource.isSameRM(XAResource)`.</summary>
		// Method descriptor (Ljavax/transaction/xa/XAResource;)Z
		public bool isSameRM(javax.transaction.xa.XAResource arg0) {
			bool result;
			// The other resource is passed as a Java object. The comparison happens entirely on
			// the Java side.
			result = XAResourceJNIImpl.isSameRM_mid8.CallBoolean(this, arg0);
			return result;
		}

		/// <summary>Java documentation for `javax.transaction.xa.XAResource.setTransactionTimeout(int)`.</summary>
		// Method descriptor (I)Z
		public bool setTransactionTimeout(int arg0) {
			bool result;
			// The Java method reports through its boolean whether the timeout was accepted. The
			// int is passed through unchecked.
			result = XAResourceJNIImpl.setTransactionTimeout_mid9.CallBoolean(this, arg0);
			return result;
		}
	}
}
