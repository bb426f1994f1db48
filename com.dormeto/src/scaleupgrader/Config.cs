/*
 * Wraps a Java configuration class derived from ConfigBase and adds one static entry point, Init.
 * Init runs the Java static init with no arguments and no instance.
 */
using Caffeine.Jni;
namespace com.dormeto.scaleupgrader {
  public class Config : ConfigBase {
    static readonly JClass clazz = JClass.ForName ("com/dormeto/scaleupgrader/Config");
    static readonly JConstructor ctor0 = clazz.GetConstructor ("()V");
    static readonly JMethod init_mid0 = clazz.GetStaticMethod ("init", "()V");
    public Config () : base (ctor0) {}
    protected Config (JConstructor ctr, params object[] args) : base (ctr, args) {}
    public Config (JObject other) : base (other) {}
    public static JClass JClass {
      get {
        return clazz;
      }
    }
    public static void Init ()
    {
      init_mid0.CallVoid (null);
    }
  } // com.dormeto.scaleupgrader.Config
} //namespace
