/*
 * Looks up named strings in the crmResources.Strings resource set of the crmResources assembly,
 * building a fresh ResourceManager on every call. GetString rejects missing or empty values;
 * GetStringfromFile returns them unchecked.
 */
using Microsoft.VisualBasic;
using System;
using System.Reflection;
using System.Resources;
namespace crmResources
{
    public class StringManager
    {


        public static string GetString(string name)
        {
            ResourceManager resManager;
            Assembly asm = Assembly.Load("crmResources");
            resManager = new ResourceManager("crmResources.Strings", asm);
            string str = resManager.GetString(name);
            // The string is already copied into str, so releasing the cached resource sets here
            // does not affect the result.
            resManager.ReleaseAllResources();

            if (string.IsNullOrEmpty(str))
            {
                throw new Exception("Resource String is either empty or dosent exist " + name);
            }
            return str;
        }


        public static string GetStringfromFile(string name)
        {
            ResourceManager resManager;
            Assembly asm = Assembly.Load("crmResources");
            resManager = new ResourceManager("crmResources.Strings", asm);
            string str = resManager.GetString(name);
            resManager.ReleaseAllResources();
            // Unlike GetString, this yields null for an unknown name and an empty string for an
            // empty value.
            return str;
        }

    }
}
