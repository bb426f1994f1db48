// Stand-in: the vendor's Java scale upgrader is not available; this plain version holds what the C# proxies call.
package com.dormeto.scaleupgrader;

import java.util.Enumeration;
import java.util.MissingResourceException;
import java.util.Properties;
import java.util.ResourceBundle;

/** The process-wide settings of the upgrader. */
public class ConfigBase {
    private static final Properties properties = new Properties();

    public interface PropertyItem {
        void setProperty(String value);
        String getProperty();
    }

    public static void setProperty(String name, String value) { properties.setProperty(name, value); }

    public static String getProperty(String name) { return properties.getProperty(name); }

    public static int getPropertyInt(String name) { return Integer.parseInt(getProperty(name).trim()); }

    public static boolean getPropertyBool(String name) { return Boolean.parseBoolean(getProperty(name)); }

    /** The names of every setting, sorted. */
    public static String[] getPropertyList() {
        return properties.stringPropertyNames().stream().sorted().toArray(String[]::new);
    }

    public static void loadFromBundle(String bundle) {
        ResourceBundle b = ResourceBundle.getBundle(bundle);
        for (Enumeration<String> keys = b.getKeys(); keys.hasMoreElements(); ) {
            String k = keys.nextElement();
            properties.setProperty(k, b.getString(k));
        }
    }

    public static void loadFromBundleCarryOnIfFileMissing(String bundle) {
        try { loadFromBundle(bundle); } catch (MissingResourceException e) { }
    }

    public static int getPropertyInt(String name, int fallback) {
        String v = getProperty(name);
        return v == null ? fallback : Integer.parseInt(v.trim());
    }
}
