<?php
/**
 * Front controller of the generated app (copied as-is by the publish).
 * "/" (or "/index.php") shows the single-page app through IndexController::index().
 * "<table>/<page>/<arg>..." runs <Table>Controller::<page>(<arg>...), where page "list" runs index().
 * The page functions answer in JSON.
 */
chdir(__DIR__);
define('ROOT', __DIR__ . DIRECTORY_SEPARATOR);
ini_set('display_errors', '0');
error_reporting(E_ALL);
if (session_status() == PHP_SESSION_NONE) {
	session_start();
}
require_once ROOT . 'config.php';
require_once ROOT . 'helpers/functions.php';
require_once ROOT . 'system/Database.php';
require_once ROOT . 'system/Router.php';
require_once ROOT . 'system/BaseController.php';
require_once ROOT . 'system/SecureController.php';
require_once ROOT . 'libs/PageAccessManager.php';
require_once ROOT . 'helpers/Html.php';

Router::run();
