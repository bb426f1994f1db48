/*
 * Exposes a Java enum whose six constants are cached as static fields, along with values, valueOf
 * and valueOfNoThrow, which call Java static methods. The static constructor must look up the
 * method handles before filling the fields, because each field comes from valueOf, which needs
 * valueOf_mid1.
 */
namespace com.dormeto.scaledriver {
	public sealed class MachineType : java.lang.Enum {
		static MachineType () {
			clazz = Caffeine.Jni.JClass.ForName ("com/dormeto/scaledriver/MachineType");
			values_mid0 = clazz.GetStaticMethod ("values", "()[Lcom/dormeto/scaledriver/MachineType;");
			valueOf_mid1 = clazz.GetStaticMethod ("valueOf", "(Ljava/lang/String;)Lcom/dormeto/scaledriver/MachineType;");
			valueOfNoThrow_mid2 = clazz.GetStaticMethod ("valueOfNoThrow", "(Ljava/lang/String;)Lcom/dormeto/scaledriver/MachineType;");
			// Each name must match a Java constant exactly. These fields are readonly, so this
			// constructor is the only place they are set.
			unknown = MachineType.valueOf ("unknown");
			XM = MachineType.valueOf ("XM");
			XT = MachineType.valueOf ("XT");
			XS = MachineType.valueOf ("XS");
			M2 = MachineType.valueOf ("M2");
			M = MachineType.valueOf ("M");
		}
		protected MachineType(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args){}
		public MachineType(Caffeine.Jni.JObject other) : base(other){}

		private static readonly Caffeine.Jni.JClass clazz;

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		private static readonly Caffeine.Jni.JMethod values_mid0;
		private static readonly Caffeine.Jni.JMethod valueOf_mid1;
		private static readonly Caffeine.Jni.JMethod valueOfNoThrow_mid2;

		public static readonly MachineType unknown;
		public static readonly MachineType XM;
		public static readonly MachineType XT;
		public static readonly MachineType XS;
		public static readonly MachineType M2;
		public static readonly MachineType M;

		/// <summary>
		/// The double cast through object succeeds only if Elements already holds an array that
		/// fits MachineType[]; otherwise it throws InvalidCastException.
		/// </summary>
		public static MachineType[] values () {
			var __array = new Caffeine.Jni.JObjectArray(values_mid0.CallObject (null));
			return (MachineType[]) (object) __array.Elements;
		}

		public static MachineType valueOf (java.lang.String arg0) {
			var __return = new MachineType (valueOf_mid1.CallObject (null, arg0));
			return __return;
		}

		/// <summary>
		/// Only a NullReferenceException from the call or the wrapping becomes a null result; any
		/// other exception still reaches the caller.
		/// </summary>
		public static MachineType valueOfNoThrow (java.lang.String arg0) {
			try {
				var __return = new MachineType (valueOfNoThrow_mid2.CallObject (null, arg0));
				return __return;
			} catch (System.NullReferenceException) { return null; }
		}
	}
}
