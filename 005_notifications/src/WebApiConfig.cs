/*
 * Adds the conventional api/{controller}/{id} route, with id optional, to the Web API
 * configuration at startup.
 */
using System.Web.Http;

namespace notifications
{
    public static class WebApiConfig
	{
        public static void Register(HttpConfiguration config)
		{
			config.Routes.MapHttpRoute(
			name: "DefaultApi",
			routeTemplate: "api/{controller}/{id}",
			defaults: new { id = RouteParameter.Optional }
			);
		}
	}
}
