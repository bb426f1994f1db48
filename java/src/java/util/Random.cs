/*
 * Proxy for Java java.util.Random: constructing one creates a Java Random, with or without a seed,
 * and every generator call runs in the JVM on that object's state. The static constructor resolves
 * both constructors and all generator method IDs by descriptor, so C# and Java share a single
 * sequence for each instance. setSeed resets that sequence, and nothing here generates numbers
 * locally.
 */
using java.lang;
using Caffeine.Jni;

namespace java.util
{
  public class Random : java.lang.Object, java.io.Serializable
  {
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;
    private static readonly JConstructor ctor1;
    private static readonly JMethod nextDouble_mid0;
    private static readonly JMethod nextInt_mid1;
    private static readonly JMethod nextInt_mid2;
    private static readonly JMethod nextLong_mid3;
    private static readonly JMethod setSeed_mid4;
    private static readonly JMethod nextBoolean_mid5;
    private static readonly JMethod nextBytes_mid6;
    private static readonly JMethod nextFloat_mid7;
    private static readonly JMethod nextGaussian_mid8;
    static Random()
    {
      clazz = JClass.ForName("java/util/Random");
      ctor0 = clazz.GetConstructor("()V");
      // "(J)V" takes a Java long seed; two Random objects built with the same seed give the same
      // sequence of values.
      ctor1 = clazz.GetConstructor("(J)V");
      nextDouble_mid0 = clazz.GetMethod("nextDouble", "()D");
      nextInt_mid1 = clazz.GetMethod("nextInt", "(I)I");
      nextInt_mid2 = clazz.GetMethod("nextInt", "()I");
      nextLong_mid3 = clazz.GetMethod("nextLong", "()J");
      setSeed_mid4 = clazz.GetMethod("setSeed", "(J)V");
      nextBoolean_mid5 = clazz.GetMethod("nextBoolean", "()Z");
      nextBytes_mid6 = clazz.GetMethod("nextBytes", "([B)V");
      nextFloat_mid7 = clazz.GetMethod("nextFloat", "()F");
      nextGaussian_mid8 = clazz.GetMethod("nextGaussian", "()D");
    }
    public Random()
      : base(ctor0, new object[] { })
    {
    }
    public Random(long arg0)
      : base(ctor1, new object[] { (System.Object)arg0 })
    {
    }
    protected Random(JConstructor ctr, params object [] args) : base(ctr, args) { }
    public Random(JObject other) : base(other) { }
    public static JClass JClass { get { return clazz; } }
    public virtual double nextDouble()
    {
      /* DIRECT */double __res = nextDouble_mid0.CallDouble(this);
      return __res;
    }
    /// <summary>
    /// Returns a value from 0 inclusive up to arg0 exclusive, so for arg0 = 6 the results lie in
    /// 0..5. Java rejects a bound of zero or less with IllegalArgumentException.
    /// </summary>
    public virtual int nextInt(int arg0)
    {
      /* DIRECT */int __res = nextInt_mid1.CallInt(this, arg0);
      return __res;
    }
    public virtual int nextInt()
    {
      /* DIRECT */int __res = nextInt_mid2.CallInt(this);
      return __res;
    }
    public virtual long nextLong()
    {
      /* DIRECT */long __res = nextLong_mid3.CallLong(this);
      return __res;
    }
    public virtual void setSeed(long arg0)
    {
      setSeed_mid4.CallVoid(this, arg0);
    }
    public virtual bool nextBoolean()
    {
      /* DIRECT */bool __res = nextBoolean_mid5.CallBoolean(this);
      return __res;
    }
    public virtual void nextBytes(byte[] arg0)
    {
      nextBytes_mid6.CallVoid(this, arg0);
    }
    public virtual float nextFloat()
    {
      /* DIRECT */float __res = nextFloat_mid7.CallFloat(this);
      return __res;
    }
    /// <summary>
    /// Java nextGaussian returns normally distributed doubles with mean 0.0 and standard deviation
    /// 1.0.
    /// </summary>
    public virtual double nextGaussian()
    {
      /* DIRECT */double __res = nextGaussian_mid8.CallDouble(this);
      return __res;
    }
  }
}
