<?php
/**
 * Functions the generated code calls: languages, JSON output and the default-value helpers.
 */
foreach (array('USER_ID', 'USER_NAME', 'USER_ROLE', 'USER_PHOTO', 'USER_EMAIL') as $user_const) {
	if (!defined($user_const)) {
		define($user_const, null);
	}
}

/** The language of the session (chosen with index/setlanguage/<name>) or DEFAULT_LANGUAGE. */
function current_language()
{
	$lang = (isset($_SESSION[APP_ID . 'language']) ? $_SESSION[APP_ID . 'language'] : '');
	return ($lang !== '' && is_file(ROOT . 'languages/' . $lang . '.ini') ? $lang : strtolower(DEFAULT_LANGUAGE));
}

/** Phrases of languages/<current_language()>.ini (one file per language, written when multi-language is on). */
function get_lang($key)
{
	static $phrases = null;
	if ($phrases === null) {
		$phrases = array();
		$file = ROOT . 'languages/' . current_language() . '.ini';
		if (is_file($file)) {
			$phrases = parse_ini_file($file, false, INI_SCANNER_RAW);
		}
	}
	$key = strtolower($key);
	return (isset($phrases[$key]) ? $phrases[$key] : $key);
}

function print_lang($key)
{
	echo htmlspecialchars(get_lang($key));
}

/** Writes $data as JSON with the given HTTP status and ends the request. */
function render_json($data, $status = 200)
{
	http_response_code($status);
	header('Content-Type: application/json; charset=utf-8');
	echo json_encode($data);
	exit;
}

function datetime_now()
{
	return date('Y-m-d H:i:s');
}

function date_now()
{
	return date('Y-m-d');
}

function time_now()
{
	return date('H:i:s');
}

/** The request token that check_csrf() (system/BaseController.php) compares. */
function csrf_token()
{
	if (empty($_SESSION['csrf_token'])) {
		$_SESSION['csrf_token'] = bin2hex(random_bytes(16));
	}
	return $_SESSION['csrf_token'];
}

/** A full address of the app (for links in mails), e.g. http://host/app/index/verifyemail/x. */
function site_url($path = '')
{
	$scheme = ((!empty($_SERVER['HTTPS']) && $_SERVER['HTTPS'] != 'off') ? 'https' : 'http');
	$host = (isset($_SERVER['HTTP_HOST']) ? $_SERVER['HTTP_HOST'] : 'localhost');
	return $scheme . '://' . $host . set_url($path);
}

function set_url($path = '')
{
	$base = rtrim(str_replace('\\', '/', dirname($_SERVER['SCRIPT_NAME'])), '/');
	return $base . '/' . ltrim($path, '/');
}

function random_num($length = 10)
{
	$num = '';
	for ($i = 0; $i < $length; $i++) {
		$num .= mt_rand(($i == 0 ? 1 : 0), 9);
	}
	return $num;
}

function random_str($length = 12)
{
	$chars = 'abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789';
	$str = '';
	for ($i = 0; $i < $length; $i++) {
		$str .= $chars[mt_rand(0, strlen($chars) - 1)];
	}
	return $str;
}

function random_color()
{
	return sprintf('#%06X', mt_rand(0, 0xFFFFFF));
}

/** Sends a plain mail with PHP's mail() (the SMTP settings of config.php are for a mailer added later). */
function send_mail($to, $subject, $body)
{
	$headers = 'From: ' . DEFAULT_EMAIL_ACCOUNT_NAME . ' <' . DEFAULT_EMAIL . '>';
	return @mail($to, $subject, $body, $headers);
}
