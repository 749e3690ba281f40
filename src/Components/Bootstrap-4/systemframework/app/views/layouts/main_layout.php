<!DOCTYPE html>
<html__directionforarabic>
<head>
	<meta charset="<?php echo PAGE_ENCODING; ?>">
	<meta name="viewport" content="<?php echo META_VIEWPORT; ?>">
	<meta name="theme-color" content="<?php echo META_THEME_COLOR; ?>">
	<meta name="author" content="<?php echo htmlspecialchars(META_AUTHOR); ?>">
	<meta name="description" content="<?php echo htmlspecialchars(META_DESCRIPTION); ?>">
	<meta name="keywords" content="<?php echo htmlspecialchars(META_KEYWORDS); ?>">
	<title><?php echo SITE_NAME; ?></title>
	<link rel="icon" href="assets/images/<?php echo SITE_FAVICON; ?>">
	<link rel="stylesheet" href="assets/css/__pagefontcss.css">
	__themecssinclude
	__htmleditorplugincss
	__dateplugincss
	__selectizeplugincss
	__fileuploadplugincss
	__imagepreviewplugincss
	<link rel="stylesheet" href="assets/css/custom-style.css">
</head>
<body id="__pagebodyid">
	<div id="app">
		<?php include "app/views/partials/components/appheader.php"; ?>
		<div v-if="flashMsg" class="alert alert-success flash-msg">{{ flashMsg }}</div>
		__checkactiveuser
		__includepagefooter
	</div>
	<script>
		var appBaseUrl = '<?php echo set_url(''); ?>';
		var defaultPageLimit = <?php echo intval(MAX_RECORD_COUNT); ?>;
		var csrfToken = '<?php echo csrf_token(); ?>';
		__activeuserinit
	</script>
	__vuescript
	__veevalidatelang
	__themejsinclude
	__htmleditorpluginjs
	__datepluginjs
	__selectizepluginjs
	__fileuploadpluginjs
	__chartsplugin
	__googlemapscript
	__imagepreviewpluginjs
	<script src="assets/js/vue-script.js"></script>
	<?php
	$components = array(
		__allcomponentfilename
	);
	foreach($components as $file){
		if(file_exists("app/views/partials/" . $file)){
			include "app/views/partials/" . $file;
		}
	}
	__dashboards
	include "app/views/partials/components/utils.php";
	?>
	<script>
		var veeValidateLocale = '__veevalidatelocaleid';
		var navbarClass = '__navbarclass';
		var routes = [
			__allvueroutecomponent
		];
		__submenuincludestatement
		__selectizeplugininit
		__fileuploadplugininit
		__googlemapinitscript
		__allvuecomponenttemplate
		startApp(routes);
	</script>
</body>
</html>
