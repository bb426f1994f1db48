/*
 * Gives a concrete, sealed wrapper for existing Java AlgorithmParameterGeneratorSpi references; it
 * resolves the Java class and adds no calls.
 */
namespace java.security
{
	// Generated from: java.security.AlgorithmParameterGeneratorSpi
	public sealed unsafe class AlgorithmParameterGeneratorSpiJNIImpl : AlgorithmParameterGeneratorSpi
	{
		static AlgorithmParameterGeneratorSpiJNIImpl()
		{
			clazz = Caffeine.Jni.JClass.ForName("java/security/AlgorithmParameterGeneratorSpi");
		}

		public AlgorithmParameterGeneratorSpiJNIImpl(Caffeine.Jni.JObject other) : base(other)
		{
		}

		static readonly Caffeine.Jni.JClass clazz;
	}
}
