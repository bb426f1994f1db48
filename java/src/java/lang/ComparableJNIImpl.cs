/*
 * Wraps an existing Java object that implements Comparable so C# code can call its compareTo.
 */
namespace java.lang {

	public sealed class ComparableJNIImpl : Object, Comparable {
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JMethod compareTo_mid0;

		static ComparableJNIImpl() {
			clazz = Caffeine.Jni.JClass.ForName("java/lang/Comparable");
			compareTo_mid0 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
		}

		public ComparableJNIImpl(Caffeine.Jni.JObject other) : base (other) {
		}

		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		/// <summary>
		/// Dispatches to the Java object's own compareTo and returns its int unchanged: negative,
		/// zero or positive.
		/// </summary>
		public int compareTo(Object arg0) {
			var __result = compareTo_mid0.CallInt(this, arg0);
			return __result;
		}
	}

}
