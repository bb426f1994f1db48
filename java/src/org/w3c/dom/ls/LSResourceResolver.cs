using System;
using Caffeine.Jni;

namespace org.w3c.dom.ls {
  /// <summary>
  /// Java interface org.w3c.dom.ls.LSResourceResolver; LSResourceResolverJNIImpl wraps objects that implement it.
  /// </summary>
  public interface LSResourceResolver {
    LSInput resolveResource(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2,java.lang.String arg3,java.lang.String arg4);
  }
}
