<?php
/**
 * Functions the generated code calls: languages, JSON output and the default-value helpers.
 */
foreach (array('USER_ID', 'USER_NAME', 'USER_ROLE', 'USER_PHOTO', 'USER_EMAIL') as $user_const) {
	if (!defined($user_const)) {
		define($user_const, null);
	}
}

/** Phrases of languages/<DEFAULT_LANGUAGE>.ini (written when multi-language is on). */
function get_lang($key)
{
	static $phrases = null;
	if ($phrases === null) {
		$phrases = array();
		$file = ROOT . 'languages/' . strtolower(DEFAULT_LANGUAGE) . '.ini';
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
