using System;
using Caffeine.Jni;

namespace javax.tools {
  /// <summary>
  /// Java interface javax.tools.FileObject; FileObjectJNIImpl wraps objects that implement it.
  /// </summary>
  public interface FileObject {
    java.lang.String getName();
    bool delete();
    long getLastModified();
    java.net.URI toUri();
    java.lang.CharSequence getCharContent(bool arg0);
    java.io.InputStream openInputStream();
    java.io.OutputStream openOutputStream();
    java.io.Reader openReader(bool arg0);
    java.io.Writer openWriter();
  }
}
