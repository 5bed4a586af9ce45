/*
 * Sets up Web API when the application starts. Attribute routes such as api/notification/post are
 * mapped before the conventional route so they are matched first. EnsureInitialized then completes
 * the configuration before the first request arrives.
 */
using System;
using System.Web;
using System.Web.Http;

namespace notifications
{
    public class Global : HttpApplication
    {
        protected void Application_Start(object sender, EventArgs e)
        {
            GlobalConfiguration.Configure(config =>
            {
                config.MapHttpAttributeRoutes();
                WebApiConfig.Register(config);
                config.EnsureInitialized();
            });
        }

        protected void Session_Start(object sender, EventArgs e)
        {

        }

        protected void Application_BeginRequest(object sender, EventArgs e)
        {

        }

        protected void Application_AuthenticateRequest(object sender, EventArgs e)
        {

        }

        protected void Application_Error(object sender, EventArgs e)
        {

        }

        protected void Session_End(object sender, EventArgs e)
        {

        }

        protected void Application_End(object sender, EventArgs e)
        {

        }
    }
}
