/*
 * Concrete sealed type for wrapping an existing Java ValidationException object, since the
 * abstract C# ValidationException cannot be instantiated directly.
 */
namespace com.dormeto.data {
	public sealed class ValidationExceptionJNIImpl : com.dormeto.data.ValidationException {
		public ValidationExceptionJNIImpl(Caffeine.Jni.JObject other) : base(other){}

		private static readonly Caffeine.Jni.JClass clazz;

		static ValidationExceptionJNIImpl () {
			clazz = Caffeine.Jni.JClass.ForName ("com/dormeto/data/ValidationException");
		}
	}
}
