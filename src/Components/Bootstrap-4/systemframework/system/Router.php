<?php
/**
 * Maps the request path to a controller method.
 * "users/list" -> app/controllers/UsersController.php, UsersController::index()
 * "users/view/5" -> UsersController::view("5"); "" -> IndexController::index().
 * Only methods declared in the generated controller class itself can be called.
 */
class Router
{
	/** The page path of the current request, e.g. "users/list". */
	public static $page_path = "";

	/** The path of the request below the app's folder, without slashes at the ends. */
	public static function request_path()
	{
		$path = parse_url($_SERVER['REQUEST_URI'], PHP_URL_PATH);
		$base = rtrim(str_replace('\\', '/', dirname($_SERVER['SCRIPT_NAME'])), '/');
		if ($base != '' && strpos($path, $base . '/') === 0) {
			$path = substr($path, strlen($base));
		}
		$path = trim(rawurldecode($path), '/');
		if ($path == 'index.php') {
			$path = '';
		}
		return $path;
	}

	public static function run()
	{
		set_exception_handler(array('Router', 'on_error'));
		$path = self::request_path();
		$segments = ($path === '') ? array() : explode('/', $path);
		$name = (count($segments) > 0 ? array_shift($segments) : 'index');
		$page = (count($segments) > 0 ? array_shift($segments) : 'index');
		$name = preg_replace('/[^a-z0-9_]/', '_', strtolower($name));
		$page = preg_replace('/[^a-z0-9_]/', '_', strtolower($page));
		self::$page_path = $name . '/' . $page;
		$method = ($page == 'list' ? 'index' : $page);
		$class = ucfirst($name) . 'Controller';
		$file = ROOT . 'app/controllers/' . $class . '.php';
		if (!is_file($file)) {
			return self::not_found();
		}
		require_once $file;
		if (!class_exists($class) || !method_exists($class, $method)) {
			return self::not_found();
		}
		$ref = new ReflectionMethod($class, $method);
		if (!$ref->isPublic() || $ref->isStatic() || strcasecmp($ref->getDeclaringClass()->getName(), $class) != 0) {
			return self::not_found();
		}
		$controller = new $class();
		$result = $ref->invokeArgs($controller, $segments);
		if (is_array($result) || is_object($result)) {
			render_json($result);
		}
	}

	public static function not_found()
	{
		render_json(array('success' => false, 'message' => 'Page not found: ' . self::$page_path), 404);
	}

	public static function on_error($ex)
	{
		$msg = (PRODUCTION_MODE ? 'Server error' : $ex->getMessage());
		render_json(array('success' => false, 'message' => $msg), 500);
	}
}
