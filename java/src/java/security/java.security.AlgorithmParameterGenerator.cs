#pragma warning disable 1591

namespace java.security
{
	// <summary>
	// <para>This class is used to generate a set of parameters to be used with a certain algorithm. Parameter generators are constructed using the <code>getInstance</code> factory methods (static methods that return instances of a given class).<a name="spi"></a></para>
	// <para>The object that will generate the parameters can be initialized in two different ways: in an algorithm-independent manner, or in an algorithm-specific manner.</para>
	// <para>The algorithm-independent approach uses the fact that all parameter generators share the concept of a "size" and a default "seed". The "size" is used differently by different algorithms - for example, in the case of the Digital Signature Algorithm (DSA) the size corresponds to the size of the prime modulus (in number of bits). It is interpreted in an algorithm specific way by the underlying implementation. Using this approach, parameters are generated as follows:</para>
	// <para><blockquote><pre>
	//  AlgorithmParameterGenerator apg =
	//    AlgorithmParameterGenerator.getInstance("DSA");
	//  apg.<a href="#init(int)">init(512);</a>
	//  AlgorithmParameters params = apg.<a href="#generateParameters()">generateParameters();</a>
	//  DSAParameterSpec dsaSpec =
	//    (DSAParameterSpec)params.<a href="AlgorithmParameters.html#getParameterSpec(java.lang.Class)">getParameterSpec(DSAParameterSpec.class);</a>
	// </pre></blockquote></para>
	// <para>In case the client does not explictly call an <code>init</code> method, each provider must supply (and document) a default initialization. For example, the Sun provider uses a default modulus prime size of 2048 bits for DSA.</para>
	// <para>The <i>algorithm-specific</i> approach uses algorithm-specific parameter generation parameters - for example, in the case of the Diffie-Hellman key agreement algorithm, these would be the prime and base to use. Using this approach, parameters can be generated as follows, where "DiffieHellman" is an algorithm that uses p and g as its parameter generation parameters:</para>
	// <para><blockquote><pre>
	// // Assume p and g are the generation parameters
	//  AlgorithmParameterGenerator apg =
	//    AlgorithmParameterGenerator.getInstance("DiffieHellman");
	//  apg.<a href="#init(java.security.spec.AlgorithmParameterSpec)">init(new DHGenParameterSpec(p, g));</a>
	//  AlgorithmParameters params = apg.<a href="#generateParameters()">generateParameters();</a>
	//  DiffieHellmanParameterSpec dhSpec =
	//    (DiffieHellmanParameterSpec)params.<a href="AlgorithmParameters.html#getParameterSpec(java.lang.Class)">getParameterSpec(DiffieHellmanParameterSpec.class);</a>
	// </pre></blockquote></para>
	// <para>In case the client does not explicitly initialize the AlgorithmParameterGenerator (via a call to an <a href="#init">init method</a>), each provider must supply (and document) a default initialization.</para>
	// </summary>
	// <see cref="AlgorithmParameters">
	// </see>
	// <see cref="java.security.spec.AlgorithmParameterSpec">
	// </see>
	// <see cref="java.security.spec.DSAParameterSpec">
	// </see>
	// <since>1.2</since>
	// <java-name>
	// java/security/AlgorithmParameterGenerator
	// </java-name>
	[global::Caffeine.Jni.NameMap("java/security/AlgorithmParameterGenerator")]
	public partial class AlgorithmParameterGenerator : java.lang.Object
	{
		/// <summary>
		/// Three static getInstance overloads and four init overloads are each bound by full
		/// descriptor, since JNI cannot pick an overload by name alone.
		/// </summary>
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JMethod getInstance_mid0;
		private static readonly global::Caffeine.Jni.JMethod getInstance_mid1;
		private static readonly global::Caffeine.Jni.JMethod getInstance_mid2;
		private static readonly global::Caffeine.Jni.JMethod init_mid3;
		private static readonly global::Caffeine.Jni.JMethod init_mid4;
		private static readonly global::Caffeine.Jni.JMethod init_mid5;
		private static readonly global::Caffeine.Jni.JMethod init_mid6;
		private static readonly global::Caffeine.Jni.JMethod getAlgorithm_mid7;
		private static readonly global::Caffeine.Jni.JMethod getProvider_mid8;
		private static readonly global::Caffeine.Jni.JMethod generateParameters_mid9;

		static AlgorithmParameterGenerator() {
		 clazz = global::Caffeine.Jni.JClass.ForName("java/security/AlgorithmParameterGenerator");

		 // Static methods use GetStaticMethod; calling them through GetMethod would not resolve.
		 getInstance_mid0 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljava/security/Provider;)Ljava/security/AlgorithmParameterGenerator;");
		 getInstance_mid1 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljava/lang/String;)Ljava/security/AlgorithmParameterGenerator;");
		 getInstance_mid2 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;)Ljava/security/AlgorithmParameterGenerator;");
		 // The size overloads take a primitive int, descriptor "I", so the .NET int is passed
		 // unboxed to Java.
		 init_mid3 = clazz.GetMethod("init", "(I)V");
		 init_mid4 = clazz.GetMethod("init", "(ILjava/security/SecureRandom;)V");
		 init_mid5 = clazz.GetMethod("init", "(Ljava/security/spec/AlgorithmParameterSpec;)V");
		 init_mid6 = clazz.GetMethod("init", "(Ljava/security/spec/AlgorithmParameterSpec;Ljava/security/SecureRandom;)V");
		 getAlgorithm_mid7 = clazz.GetMethod("getAlgorithm", "()Ljava/lang/String;");
		 getProvider_mid8 = clazz.GetMethod("getProvider", "()Ljava/security/Provider;");
		 generateParameters_mid9 = clazz.GetMethod("generateParameters", "()Ljava/security/AlgorithmParameters;");
		}
		
		
		// <summary>
		// <para>Used by Caffeine framework to properly wrap sub types.<para/>
		// <para>Can be used by third-party JNI type builders.</para>
		// </summary>
		protected AlgorithmParameterGenerator (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {}

		// <summary>
		// <para>Wraps an existing JNI object.</para>
		// </summary>
		// <java-name>
		// java/security/AlgorithmParameterGenerator
		// </java-name>
		public AlgorithmParameterGenerator (global::Caffeine.Jni.JObject other) : base (other) {}

		/// <summary>
		/// <para>Gets the Java class for this type.</para>
		/// </summary>
		/// <returns>
		/// <para>The Java class.</para>
		/// </returns>
		public static global::Caffeine.Jni.JClass JClass { get { return clazz; } }
		// <summary>
		// <para>Returns an AlgorithmParameterGenerator object that generates parameters for the specified algorithm.</para>
		// <para>A new AlgorithmParameterGenerator object encapsulating the AlgorithmParameterGeneratorSpi implementation from the specified Provider object is returned. The specified Provider object must be registered in the security provider list.</para>
		// <para>Note that the list of registered providers may be retrieved via the <a href="../../../api/java.security/Security.html#getProviders()"><code>Security.getProviders()</code></a> method.</para>
		// </summary>
		// <returns>
		// <para>the new AlgorithmParameterGenerator object</para>
		// </returns>
		// <param name="arg0"><para>the name of the algorithm</para></param>
		// <param name="arg1"><para>the Provider object</para></param>
		// <java-name>
		// getInstance
		// </java-name>
		public static global::java.security.AlgorithmParameterGenerator getInstance(global::java.lang.String arg0, global::java.security.Provider arg1)
		{
			// Static calls pass a null receiver; the Provider object must already be registered,
			// or Java throws.
			return new global::java.security.AlgorithmParameterGenerator(getInstance_mid0.CallObject((global::Caffeine.Jni.JObject)null, arg0, arg1));
		}

		// <summary>
		// <para>Returns an AlgorithmParameterGenerator object that generates parameters for the specified algorithm.</para>
		// <para>A new AlgorithmParameterGenerator object encapsulating the AlgorithmParameterGeneratorSpi implementation from the specified Provider object is returned. The specified provider must be registered in the security provider list.</para>
		// <para>Note that the list of registered providers may be retrieved via the <a href="../../../api/java.security/Security.html#getProviders()"><code>Security.getProviders()</code></a> method.</para>
		// </summary>
		// <returns>
		// <para>the new AlgorithmParameterGenerator object</para>
		// </returns>
		// <param name="arg0"><para>the string name of the algorithm.</para></param>
		// <param name="arg1"><para>the string name of the provider.</para></param>
		// <java-name>
		// getInstance
		// </java-name>
		public static global::java.security.AlgorithmParameterGenerator getInstance(global::java.lang.String arg0, global::java.lang.String arg1)
		{
			// Here the provider is named by string and looked up in the registered provider list.
			return new global::java.security.AlgorithmParameterGenerator(getInstance_mid1.CallObject((global::Caffeine.Jni.JObject)null, arg0, arg1));
		}

		// <summary>
		// <para>Returns an AlgorithmParameterGenerator object that generates parameters for the specified algorithm.</para>
		// <para>This method traverses the list of registered security providers, starting with the most preferred Provider. A new AlgorithmParameterGenerator object encapsulating the AlgorithmParameterGeneratorSpi implementation from the first Provider that supports the specified algorithm is returned.</para>
		// <para>Note that the list of registered providers may be retrieved via the <a href="../../../api/java.security/Security.html#getProviders()"><code>Security.getProviders()</code></a> method.</para>
		// </summary>
		// <returns>
		// <para>the new AlgorithmParameterGenerator object</para>
		// </returns>
		// <param name="arg0"><para>the string name of the algorithm.</para></param>
		// <java-name>
		// getInstance
		// </java-name>
		public static global::java.security.AlgorithmParameterGenerator getInstance(global::java.lang.String arg0)
		{
			// Takes the first registered provider that supports the algorithm, in preference
			// order.
			return new global::java.security.AlgorithmParameterGenerator(getInstance_mid2.CallObject((global::Caffeine.Jni.JObject)null, arg0));
		}

		// <summary>
		// <para>Initializes this parameter generator for a certain size. To create the parameters, the <a href="#SecureRandom"><code>SecureRandom</code></a> implementation of the highest-priority installed provider is used as the source of randomness. (If none of the installed providers supply an implementation of <a href="#SecureRandom"><code>SecureRandom</code></a>, a system-provided source of randomness is used.)</para>
		// </summary>
		// <param name="arg0"><para>the size (number of bits).</para></param>
		// <java-name>
		// init
		// </java-name>
		public void init(int arg0)
		{
			// Uses the highest-priority provider's SecureRandom; the meaning of the size depends
			// on the algorithm, e.g. 2048 for DSA is the prime modulus length in bits.
			init_mid3.CallVoid((global::Caffeine.Jni.JObject)this, arg0);
		}

		// <summary>
		// <para>Initializes this parameter generator for a certain size and source of randomness.</para>
		// <para>The first <code>provider</code> that supplies a <code>SecureRandom</code> implementation will be chosen to generate random bits.</para>
		// </summary>
		// <param name="arg0"><para>the size (number of bits).</para></param>
		// <param name="arg1"><para>the source of randomness.</para></param>
		// <java-name>
		// init
		// </java-name>
		public void init(int arg0, global::java.security.SecureRandom arg1)
		{
			// Supplying a SecureRandom makes the source of randomness explicit instead of the
			// provider default.
			init_mid4.CallVoid((global::Caffeine.Jni.JObject)this, arg0, arg1);
		}

		// <summary>
		// <para>Initializes this parameter generator with a set of algorithm-specific parameter generation values. To generate the parameters, the <code>SecureRandom</code> implementation of the highest-priority installed provider is used as the source of randomness.</para>
		// <para>To initialize a parameter generator by supplying values for one ore more algorithm-specific parameters, you could use, for example, an algorithm-specific class DHGenParameterSpec to support Diffie-Hellman key agreement protocol.</para>
		// <para>In case the client does not explicitly initialize the AlgorithmParameterGenerator via a call to an <code>init</code> method, each provider must supply and document a default initialization.</para>
		// </summary>
		// <param name="arg0"><para>a parameter generation parameter (algorithm-specific)</para></param>
		// <java-name>
		// init
		// </java-name>
		public void init(global::java.security.spec.AlgorithmParameterSpec arg0)
		{
			// Algorithm-specific initialisation; a spec type the provider does not accept is
			// rejected by Java.
			init_mid5.CallVoid((global::Caffeine.Jni.JObject)this, arg0);
		}

		// <summary>
		// <para>Initializes this parameter generator with a set of algorithm-specific parameter generation values.</para>
		// <para>The first <code>provider</code> that supplies a <code>SecureRandom</code> implementation will be chosen to generate random bits.</para>
		// <para>To initialize a parameter generator by supplying values for one or more algorithm-specific parameters, you could use, for example, an algorithm-specific class DHGenParameterSpec to supply Diffie-Hellman type generation values.</para>
		// </summary>
		// <param name="arg0"><para>the set of algorithm-specific parameter generation values</para></param>
		// <param name="arg1"><para>the source of randomness</para></param>
		// <java-name>
		// init
		// </java-name>
		public void init(global::java.security.spec.AlgorithmParameterSpec arg0, global::java.security.SecureRandom arg1)
		{
			// Same as the single-argument spec form, with an explicit source of randomness.
			init_mid6.CallVoid((global::Caffeine.Jni.JObject)this, arg0, arg1);
		}

		// <summary>
		// <para>Returns the algorithm name of this <code>AlgorithmParameterGenerator</code> object.</para>
		// <para>This is the same name that was specified in one of the <code>getInstance</code> calls that created this <code>AlgorithmParameterGenerator</code> object.</para>
		// </summary>
		// <returns>
		// <para>the algorithm name of this <code>AlgorithmParameterGenerator</code> object.</para>
		// </returns>
		// <java-name>
		// getAlgorithm
		// </java-name>
		public global::java.lang.String getAlgorithm()
		{
			// Returns the name given to getInstance, not a canonical form.
			return new global::java.lang.String(getAlgorithm_mid7.CallObject((global::Caffeine.Jni.JObject)this));
		}

		// <summary>
		// <para>Returns the provider of this <code>AlgorithmParameterGenerator</code> object.</para>
		// </summary>
		// <returns>
		// <para>the provider of this <code>AlgorithmParameterGenerator</code> object</para>
		// </returns>
		// <java-name>
		// getProvider
		// </java-name>
		public global::java.security.Provider getProvider()
		{
			// Wrapped in ProviderJNIImpl because the concrete Java provider class is not mapped.
			return new global::java.security.ProviderJNIImpl(getProvider_mid8.CallObject((global::Caffeine.Jni.JObject)this));
		}

		// <summary>
		// <para>Generates the parameters.</para>
		// </summary>
		// <returns>
		// <para>the new AlgorithmParameters object.</para>
		// </returns>
		// <java-name>
		// generateParameters
		// </java-name>
		public global::java.security.AlgorithmParameters generateParameters()
		{
			// If no init was called, the provider's default initialisation applies; each call
			// produces a new parameter set.
			return new global::java.security.AlgorithmParameters(generateParameters_mid9.CallObject((global::Caffeine.Jni.JObject)this));
		}
	}
}
